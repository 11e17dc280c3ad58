Namespace Global.Evrilor.General.Dialogs

    ''' <summary>
    ''' Borderless start window: its background image, with its Text shown over the lower edge in
    ''' TextForeColor. The window takes the size of the background image.
    ''' </summary>
    Public Class SplashScreen

        Public Property TextForeColor() As Color
            Get
                Return lblText.ForeColor
            End Get
            Set(ByVal value As Color)
                lblText.ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            ' The base constructor sets Text before InitializeComponent has made the label.
            If lblText IsNot Nothing Then lblText.Text = Me.Text
        End Sub

        Protected Overrides Sub OnBackgroundImageChanged(ByVal e As EventArgs)
            MyBase.OnBackgroundImageChanged(e)
            If Me.BackgroundImage IsNot Nothing Then Me.ClientSize = Me.BackgroundImage.Size
        End Sub

    End Class

End Namespace
