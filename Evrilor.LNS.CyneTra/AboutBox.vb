Namespace Global.Evrilor.General.Dialogs

    ''' <summary>
    ''' Info window about the program: a background image with an info text and a link, and a
    ''' close button. The top panel of its Form can also be hosted in another window on its own.
    ''' </summary>
    Public Class AboutBox

        Private ReadOnly mfrmAboutBox As New frmAboutBox

        Public ReadOnly Property Form() As frmAboutBox
            Get
                Return mfrmAboutBox
            End Get
        End Property

        Public Property Text() As String
            Get
                Return mfrmAboutBox.Text
            End Get
            Set(ByVal value As String)
                mfrmAboutBox.Text = value
            End Set
        End Property

        Public Property BackgroundImage() As Image
            Get
                Return mfrmAboutBox.pnlTop.BackgroundImage
            End Get
            Set(ByVal value As Image)
                mfrmAboutBox.pnlTop.BackgroundImage = value
            End Set
        End Property

        Public Property InfoText() As String
            Get
                Return mfrmAboutBox.lblInfo.Text
            End Get
            Set(ByVal value As String)
                mfrmAboutBox.lblInfo.Text = value
            End Set
        End Property

        Public Property InfoTextForeColor() As Color
            Get
                Return mfrmAboutBox.lblInfo.ForeColor
            End Get
            Set(ByVal value As Color)
                mfrmAboutBox.lblInfo.ForeColor = value
            End Set
        End Property

        ''' <summary>
        ''' The address the link opens; UrlText is what the link shows.
        ''' </summary>
        Public Property Url() As String
            Get
                Return mfrmAboutBox.Url
            End Get
            Set(ByVal value As String)
                mfrmAboutBox.Url = value
            End Set
        End Property

        Public Property UrlText() As String
            Get
                Return mfrmAboutBox.lnkUrl.Text
            End Get
            Set(ByVal value As String)
                mfrmAboutBox.lnkUrl.Text = value
            End Set
        End Property

        Public Property ButtonText() As String
            Get
                Return mfrmAboutBox.btnOk.Text
            End Get
            Set(ByVal value As String)
                mfrmAboutBox.btnOk.Text = value
            End Set
        End Property

        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Return mfrmAboutBox.ShowDialog(owner)
        End Function

    End Class

End Namespace
