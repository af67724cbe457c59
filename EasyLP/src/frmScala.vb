''' <summary>
''' Dialog for defining a linear scaling between an input range, shown in the unit the caller
''' passes, and an output range that starts at 4 to 20. Any change to one of the four numeric boxes
''' reruns calc. calc works out the line and stores in x4 and x20 the input values that map to
''' outputs 4 and 20. The form is hidden rather than closed, and its DialogResult is OK only after a
''' successful calc, so callers read x4 and x20 after showing it.
''' </summary>
Public Class frmScala
    Public x4 As Double
    Public x20 As Double
    Sub New(ByVal unit As String, ByVal inizioScala As Double, ByVal fineScala As Double, ByVal ncifre As Integer, ByVal scalaMin As Single, ByVal scalaMax As Single)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblUnitInizioScala.Text = unit
        lblUnitFondoScala.Text = unit

        numInizioScala.Maximum = scalaMax
        numInizioScala.Minimum = scalaMin
        numFondoScala.Maximum = scalaMax
        numFondoScala.Minimum = scalaMin

        numFondoScala.DecimalPlaces = ncifre
        numInizioScala.DecimalPlaces = ncifre

        ' NumericUpDown.Value throws when set outside Minimum..Maximum, so the incoming limits are
        ' clamped to the allowed range first.
        If inizioScala < scalaMin Then inizioScala = scalaMin
        If inizioScala > scalaMax Then inizioScala = scalaMax
        If fineScala < scalaMin Then fineScala = scalaMin
        If fineScala > scalaMax Then fineScala = scalaMax


        numInizioScala.Value = inizioScala
        numFondoScala.Value = fineScala

        ' With this default output range, x4 and x20 come out equal to the input limits.
        numOutMin.Value = 4
        numOutMax.Value = 20


    End Sub

    ''' <summary>
    ''' Cancel hides the dialog; x4 and x20 keep whatever the last calc produced.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub
    Private Function calc() As Boolean
        Try

            ' An empty or inverted range is replaced by the widest one each control allows,
            ' keeping the slope positive and its divisor nonzero.
            If numOutMax.Value <= numOutMin.Value Then
                numOutMax.Value = numOutMax.Maximum
                numOutMin.Value = numOutMin.Minimum
            End If
            If numFondoScala.Value <= numInizioScala.Value Then
                numFondoScala.Value = numFondoScala.Maximum
                numInizioScala.Value = numInizioScala.Minimum
            End If
            Dim inizioScala, fineScala, OutMin As Double
            Dim Pendenza As Double
            Dim Offset As Double
            inizioScala = CDbl(numInizioScala.Value)
            fineScala = CDbl(numFondoScala.Value)
            OutMin = CDbl(numOutMin.Value)
            ' Example: input 0 to 100 with output 8 to 16 gives slope 0.08 and offset 8, so x4 =
            ' (4-8)/0.08 = -50 and x20 = 150, both extrapolated beyond the input span.
            Pendenza = (CDbl(numOutMax.Value) - OutMin) / (fineScala - inizioScala)
            Offset = OutMin - Pendenza * inizioScala
            x4 = (4 - Offset) / Pendenza
            x20 = (20 - Offset) / Pendenza
            ' Both points must lie within the input controls' limits with 0.1 of tolerance; with
            ' limits 0 to 100 the example above is rejected.
            If x4 >= CDbl(numInizioScala.Minimum) - 0.1 And x4 <= CDbl(numInizioScala.Maximum) + 0.1 And _
                x20 >= CDbl(numInizioScala.Minimum) - 0.1 And x20 <= CDbl(numInizioScala.Maximum) + 0.1 Then
                Return True

            Else
                ' Assignments that change a value raise ValueChanged and so rerun calc on the
                ' restored defaults.
                numOutMax.Value = 20
                numOutMin.Value = 4
                numFondoScala.Value = numFondoScala.Maximum
                numInizioScala.Value = numInizioScala.Minimum
                Return False
            End If
        Catch ex As Exception

            ' Any exception resets the same defaults as a rejected range.
            numOutMax.Value = 20
            numOutMin.Value = 4
            numFondoScala.Value = numFondoScala.Maximum
            numInizioScala.Value = numInizioScala.Minimum
            Return False

        End Try

    End Function

    Private Sub numInizioScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numInizioScala.ValueChanged
        calc()
    End Sub

    Private Sub numOutMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOutMin.ValueChanged
        calc()
    End Sub

    Private Sub numFondoScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFondoScala.ValueChanged
        calc()
    End Sub

    Private Sub numOutMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOutMax.ValueChanged
        calc()
    End Sub
    Private Sub btnOutScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutScale.Click

        ' OK is set only after calc succeeds, so x4 and x20 match the shown values; otherwise the
        ' dialog stays open and shows the error.
        If calc() Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()

        Else
            FormProceduraGuidata.visualizzaMsgErrore(My.Resources.errScala)
        End If
    End Sub
End Class
