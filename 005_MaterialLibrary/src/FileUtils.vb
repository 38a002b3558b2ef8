''' <summary>
''' Shows a single-selection open-file dialog with the given title, starting folder and filter,
''' preselecting the filter's second entry, and returns the chosen path, or an empty string when the
''' user cancels or closes the dialog.
''' </summary>
Public Class FileUtils
    Public Shared Function SelectFile(title As String, initialDir As String, filter As String) As String
        Dim fileName = ""
        Using ofdFile As New OpenFileDialog()
            ofdFile.Title = title
            ofdFile.InitialDirectory = initialDir
            ofdFile.Filter = filter
            ofdFile.FilterIndex = 2
            ofdFile.RestoreDirectory = True
            ofdFile.Multiselect = False
            fileName = ""

            If (ofdFile.ShowDialog() = DialogResult.OK) Then
                fileName = ofdFile.FileName

            End If

            Return fileName
        End Using

    End Function

End Class
