''' <summary>
''' Returns the localized text for a preview key from the shared gclsLanguage object, picking the
''' formatted-control, formatted or plain variant by the two flags.
''' </summary>
Module modMain
    Public gclsLanguage As Language = Nothing

    Public Function GetStringResource(ByVal key As String, Optional ByVal formatted As Boolean = False, Optional ByVal control As Boolean = False) As String
        Dim strTemp As String = Nothing

        ' A key such as "Close" is looked up as "CyneTramain.frmPreview.C1PrintPreview.Close".
        strTemp = "CyneTramain.frmPreview.C1PrintPreview." & key

        Try
            If formatted Then
                ' The control flag only matters when formatted is True.
                If control Then
                    GetStringResource = gclsLanguage.Strings(strTemp).FormattedControlText
                    Exit Function
                End If

                GetStringResource = gclsLanguage.Strings(strTemp).FormattedText
                Exit Function
            End If

            GetStringResource = gclsLanguage.Strings(strTemp).Text
        Catch ex As Exception
            GetStringResource = "Language resource error"
        End Try
    End Function

End Module
