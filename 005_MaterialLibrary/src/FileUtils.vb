Public Class FileUtils
    ''' <summary>
    ''' Returns "" when the dialog is cancelled. FilterIndex is 1-based, so the second filter entry
    ''' is preselected.
    ''' </summary>
    Public Shared Function SelectFile(title As String, initialDir As String, filter As String) As String
        Dim fileName = ""
        Using ofdExcelFile As New OpenFileDialog()
            ofdExcelFile.Title = title
            ofdExcelFile.InitialDirectory = initialDir
            ofdExcelFile.Filter = filter
            ofdExcelFile.FilterIndex = 2
            ofdExcelFile.RestoreDirectory = True
            ofdExcelFile.Multiselect = False
            fileName = ""

            If (ofdExcelFile.ShowDialog() = DialogResult.OK) Then
                fileName = ofdExcelFile.FileName

            End If

            Return fileName
        End Using

    End Function

End Class
