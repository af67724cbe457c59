' Does the part of an EasyLP form that opens the scale dialog: it asks for the values at 4 and
' 20 mA of a -200..850 °C input and prints what the dialog returns.
Module Program
    <STAThread()> _
    Sub Main()
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            Dim risultato As DialogResult = scala.ShowDialog()
            Console.WriteLine("{0}: x4 = {1}, x20 = {2}", risultato, scala.x4, scala.x20)
        End Using
    End Sub
End Module
