''' <summary>
''' Exercises frmScala through its controls, found by name, and through its public x4 and x20
''' fields. The tests set NumericUpDown values and check how the form clamps its range, recomputes
''' x4 and x20, and resets entries it does not accept. Chiudi shows the dialog modally and clicks a
''' button from a timer, so the closing buttons can be tested without a user.
''' </summary>
Public Class FrmScalaTests
    Private Shared Function Num(ByVal scala As frmScala, ByVal nome As String) As NumericUpDown
        ' Controls.Find searches nested containers too, and an empty result makes the (0) index
        ' throw, so a renamed control fails the test at once.
        Return CType(scala.Controls.Find(nome, True)(0), NumericUpDown)
    End Function

    ' Opens the dialog as its caller does and clicks the named button once it is shown; should
    ' the click leave it open, the test ends it with Abort, so that a fault fails rather than hangs.
    Private Shared Function Chiudi(ByVal scala As frmScala, ByVal pulsante As String) As DialogResult
        ' Tick has this signature only on the Windows Forms timer, whose ticks run on the UI
        ' thread inside the ShowDialog message loop.
        Dim timer As New Timer With {.Interval = 100}
        Dim cliccato As Boolean = False
        AddHandler timer.Tick, Sub()
                                   If Not cliccato Then
                                       cliccato = True
                                       CType(scala.Controls.Find(pulsante, True)(0), Button).PerformClick()
                                   Else
                                       ' The timer stops before Abort is set, so no later tick
                                       ' touches the closing form.
                                       timer.Stop()
                                       scala.DialogResult = DialogResult.Abort
                                   End If
                               End Sub
        timer.Start()
        Dim risultato As DialogResult = scala.ShowDialog()
        timer.Dispose()
        Return risultato
    End Function

    <Fact()> _
    Public Sub Opens_with_the_unit_and_a_start_and_end_clamped_to_the_allowed_range()
        Using scala As New frmScala("°C", -500, 1000, 1, -200, 850)
            Assert.Equal("°C", scala.Controls.Find("lblUnitInizioScala", True)(0).Text)
            Assert.Equal("°C", scala.Controls.Find("lblUnitFondoScala", True)(0).Text)
            ' The requested start of -500 is raised to -200, and the end of 1000 is lowered to
            ' 850.
            Assert.Equal(-200D, Num(scala, "numInizioScala").Value)
            Assert.Equal(850D, Num(scala, "numFondoScala").Value)
        End Using
    End Sub

    <Fact()> _
    Public Sub A_change_recomputes_x4_and_x20()
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            Num(scala, "numOutMin").Value = 8
            ' 0..100 over 8..20 mA gives 100/12 per mA, and 4 mA is 4 mA below 8, so x4 = 0 -
            ' 400/12 = -33.333.
            Assert.Equal(-33.333, scala.x4, 3)
            Assert.Equal(100.0, scala.x20, 6)
        End Using
    End Sub

    <Fact()> _
    Public Sub Invalid_values_are_reset_as_calc_does()
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            ' End not above start: full range.
            Num(scala, "numFondoScala").Value = 0
            Assert.Equal(-200D, Num(scala, "numInizioScala").Value)
            Assert.Equal(850D, Num(scala, "numFondoScala").Value)
            ' Output max not above output min: the widest outputs.
            Num(scala, "numOutMax").Value = 4
            Assert.Equal(21D, Num(scala, "numOutMax").Value)
            Assert.Equal(3.4D, Num(scala, "numOutMin").Value)
        End Using
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            ' x4 = -1500 is outside -200..850: 4/20 mA and the full range.
            Num(scala, "numOutMin").Value = 19
            Assert.Equal(4D, Num(scala, "numOutMin").Value)
            Assert.Equal(20D, Num(scala, "numOutMax").Value)
            Assert.Equal(-200D, Num(scala, "numInizioScala").Value)
            Assert.Equal(850D, Num(scala, "numFondoScala").Value)
            Assert.Equal(-200.0, scala.x4, 6)
            Assert.Equal(850.0, scala.x20, 6)
        End Using
    End Sub

    <Fact()> _
    Public Sub OK_closes_with_OK_and_leaves_x4_and_x20()
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            ' 0..100 over 4..12 mA gives 12.5 per mA, so x20 = 100 + 8 × 12.5 = 200.
            Num(scala, "numOutMax").Value = 12
            Assert.Equal(DialogResult.OK, Chiudi(scala, "btnOutScale"))
            Assert.Equal(0.0, scala.x4, 6)
            Assert.Equal(200.0, scala.x20, 6)
        End Using
    End Sub

    <Fact()> _
    Public Sub Cancel_closes_with_Cancel()
        Using scala As New frmScala("°C", 0, 100, 1, -200, 850)
            Assert.Equal(DialogResult.Cancel, Chiudi(scala, "Button1"))
        End Using
    End Sub
End Class
