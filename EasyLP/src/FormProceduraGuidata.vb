Public Class FormProceduraGuidata
    ''' <summary>
    ''' Shows the text in an error message box.
    ''' </summary>
    Public Shared Sub visualizzaMsgErrore(ByVal messaggio As String)
        System.Windows.Forms.MessageBox.Show(messaggio, "Errore", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
    End Sub
End Class
