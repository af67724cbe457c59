<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScala
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScala))
        Me.numInizioScala = New System.Windows.Forms.NumericUpDown()
        Me.lblUnitFondoScala = New System.Windows.Forms.Label()
        Me.lblUnitInizioScala = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numFondoScala = New System.Windows.Forms.NumericUpDown()
        Me.numOutMax = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numOutMin = New System.Windows.Forms.NumericUpDown()
        Me.btnOutScale = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.numInizioScala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFondoScala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOutMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOutMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numInizioScala
        '
        Me.numInizioScala.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numInizioScala.DecimalPlaces = 1
        resources.ApplyResources(Me.numInizioScala, "numInizioScala")
        Me.numInizioScala.ForeColor = System.Drawing.Color.Black
        Me.numInizioScala.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numInizioScala.Maximum = New Decimal(New Integer() {32767, 0, 0, 65536})
        Me.numInizioScala.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147418112})
        Me.numInizioScala.Name = "numInizioScala"
        '
        'lblUnitFondoScala
        '
        resources.ApplyResources(Me.lblUnitFondoScala, "lblUnitFondoScala")
        Me.lblUnitFondoScala.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitFondoScala.ForeColor = System.Drawing.Color.White
        Me.lblUnitFondoScala.Name = "lblUnitFondoScala"
        '
        'lblUnitInizioScala
        '
        resources.ApplyResources(Me.lblUnitInizioScala, "lblUnitInizioScala")
        Me.lblUnitInizioScala.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitInizioScala.ForeColor = System.Drawing.Color.White
        Me.lblUnitInizioScala.Name = "lblUnitInizioScala"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'numFondoScala
        '
        Me.numFondoScala.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numFondoScala.DecimalPlaces = 1
        resources.ApplyResources(Me.numFondoScala, "numFondoScala")
        Me.numFondoScala.ForeColor = System.Drawing.Color.Black
        Me.numFondoScala.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numFondoScala.Maximum = New Decimal(New Integer() {32767, 0, 0, 65536})
        Me.numFondoScala.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147418112})
        Me.numFondoScala.Name = "numFondoScala"
        '
        'numOutMax
        '
        Me.numOutMax.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numOutMax.DecimalPlaces = 2
        resources.ApplyResources(Me.numOutMax, "numOutMax")
        Me.numOutMax.ForeColor = System.Drawing.Color.Black
        Me.numOutMax.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numOutMax.Maximum = New Decimal(New Integer() {2100, 0, 0, 131072})
        Me.numOutMax.Minimum = New Decimal(New Integer() {340, 0, 0, 131072})
        Me.numOutMax.Name = "numOutMax"
        Me.numOutMax.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'numOutMin
        '
        Me.numOutMin.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numOutMin.DecimalPlaces = 2
        resources.ApplyResources(Me.numOutMin, "numOutMin")
        Me.numOutMin.ForeColor = System.Drawing.Color.Black
        Me.numOutMin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numOutMin.Maximum = New Decimal(New Integer() {2100, 0, 0, 131072})
        Me.numOutMin.Minimum = New Decimal(New Integer() {340, 0, 0, 131072})
        Me.numOutMin.Name = "numOutMin"
        Me.numOutMin.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'btnOutScale
        '
        Me.btnOutScale.BackgroundImage = My.Resources.sfondo_pulsanti
        Me.btnOutScale.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnOutScale, "btnOutScale")
        Me.btnOutScale.Image = My.Resources.ok_trasp
        Me.btnOutScale.Name = "btnOutScale"
        Me.btnOutScale.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.sfondo_pulsanti
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Image = My.Resources.annulla_trasp
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmScala
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.TCDirect_02
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOutScale)
        Me.Controls.Add(Me.numOutMax)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numOutMin)
        Me.Controls.Add(Me.numFondoScala)
        Me.Controls.Add(Me.lblUnitFondoScala)
        Me.Controls.Add(Me.lblUnitInizioScala)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numInizioScala)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScala"
        CType(Me.numInizioScala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFondoScala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOutMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOutMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numInizioScala As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnitFondoScala As System.Windows.Forms.Label
    Friend WithEvents lblUnitInizioScala As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numFondoScala As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOutMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numOutMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOutScale As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
