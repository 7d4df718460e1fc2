Partial Class FrmCarrello
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCarrello))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Shape10 = New System.Windows.Forms.Label
        Me.TimerPalle = New System.Windows.Forms.Timer(Me.components)
        Me.cmdInizio = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblPalleInSerbatoio = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ShpS1 = New System.Windows.Forms.Label
        Me.ImgMovement = New System.Windows.Forms.PictureBox
        Me.Shape11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Shape9 = New System.Windows.Forms.Label
        Me.ShpSerbatoio = New System.Windows.Forms.Label
        Me.Line12 = New System.Windows.Forms.Label
        Me.Frecce_1 = New System.Windows.Forms.PictureBox
        Me.Frecce_0 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.picLEDverdeON = New System.Windows.Forms.PictureBox
        Me.picLEDrossoON = New System.Windows.Forms.PictureBox
        Me.picPallaSerbatoio = New System.Windows.Forms.PictureBox
        Me.ShpS2 = New System.Windows.Forms.Label
        Me.picSerbatoio = New System.Windows.Forms.PictureBox
        Me.Frame1 = New System.Windows.Forms.Panel
        Me.picRuotaD = New System.Windows.Forms.PictureBox
        Me.picRuotaS = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ShpS3 = New System.Windows.Forms.Label
        Me.Shape6 = New System.Windows.Forms.Label
        Me.Shape5 = New System.Windows.Forms.Label
        Me.ShpParatia = New System.Windows.Forms.Label
        Me.Line18 = New System.Windows.Forms.Label
        Me.picPallaCarrello = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picInterrupt = New System.Windows.Forms.PictureBox
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.chkParallela = New System.Windows.Forms.CheckBox
        CType(Me.ImgMovement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frecce_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frecce_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLEDverdeON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLEDrossoON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPallaSerbatoio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSerbatoio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.picRuotaD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRuotaS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPallaCarrello, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterrupt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(-82, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Interrupt"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(-90, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "S2"
        '
        'Shape10
        '
        Me.Shape10.BackColor = System.Drawing.Color.Black
        Me.Shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape10.Location = New System.Drawing.Point(-82, 208)
        Me.Shape10.Name = "Shape10"
        Me.Shape10.Size = New System.Drawing.Size(21, 25)
        Me.Shape10.TabIndex = 42
        '
        'TimerPalle
        '
        Me.TimerPalle.Interval = 1
        '
        'cmdInizio
        '
        Me.cmdInizio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInizio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInizio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInizio.Location = New System.Drawing.Point(112, 8)
        Me.cmdInizio.Name = "cmdInizio"
        Me.cmdInizio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInizio.Size = New System.Drawing.Size(49, 20)
        Me.cmdInizio.TabIndex = 52
        Me.cmdInizio.Text = "Inizio"
        Me.cmdInizio.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(16, 8)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(88, 36)
        Me.Command1.TabIndex = 44
        Me.Command1.Text = "Shuttle"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(112, 32)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(49, 20)
        Me.Command3.TabIndex = 51
        Me.Command3.Text = "Reset"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(112, 56)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(49, 20)
        Me.Command2.TabIndex = 49
        Me.Command2.Text = "Fine"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 17)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Interrupt"
        '
        'LblPalleInSerbatoio
        '
        Me.LblPalleInSerbatoio.BackColor = System.Drawing.Color.White
        Me.LblPalleInSerbatoio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPalleInSerbatoio.ForeColor = System.Drawing.Color.Blue
        Me.LblPalleInSerbatoio.Location = New System.Drawing.Point(392, 40)
        Me.LblPalleInSerbatoio.Name = "LblPalleInSerbatoio"
        Me.LblPalleInSerbatoio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPalleInSerbatoio.Size = New System.Drawing.Size(15, 15)
        Me.LblPalleInSerbatoio.TabIndex = 48
        Me.LblPalleInSerbatoio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "S2"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(456, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "S1"
        '
        'ShpS1
        '
        Me.ShpS1.BackColor = System.Drawing.Color.Red
        Me.ShpS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShpS1.Location = New System.Drawing.Point(456, 180)
        Me.ShpS1.Name = "ShpS1"
        Me.ShpS1.Size = New System.Drawing.Size(25, 9)
        Me.ShpS1.TabIndex = 54
        '
        'ImgMovement
        '
        Me.ImgMovement.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgMovement.Location = New System.Drawing.Point(216, 48)
        Me.ImgMovement.Name = "ImgMovement"
        Me.ImgMovement.Size = New System.Drawing.Size(32, 32)
        Me.ImgMovement.TabIndex = 56
        Me.ImgMovement.TabStop = False
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.Black
        Me.Shape11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape11.Location = New System.Drawing.Point(464, 188)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.Size = New System.Drawing.Size(9, 25)
        Me.Shape11.TabIndex = 57
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(16, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 25)
        Me.Label9.TabIndex = 58
        '
        'Shape9
        '
        Me.Shape9.BackColor = System.Drawing.Color.Transparent
        Me.Shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape9.Location = New System.Drawing.Point(16, 204)
        Me.Shape9.Name = "Shape9"
        Me.Shape9.Size = New System.Drawing.Size(457, 9)
        Me.Shape9.TabIndex = 59
        '
        'ShpSerbatoio
        '
        Me.ShpSerbatoio.BackColor = System.Drawing.Color.Black
        Me.ShpSerbatoio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShpSerbatoio.Location = New System.Drawing.Point(376, 64)
        Me.ShpSerbatoio.Name = "ShpSerbatoio"
        Me.ShpSerbatoio.Size = New System.Drawing.Size(49, 9)
        Me.ShpSerbatoio.TabIndex = 60
        '
        'Line12
        '
        Me.Line12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Location = New System.Drawing.Point(376, 64)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(48, 1)
        Me.Line12.TabIndex = 62
        '
        'Frecce_1
        '
        Me.Frecce_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frecce_1.Image = CType(resources.GetObject("Frecce_1.Image"), System.Drawing.Image)
        Me.Frecce_1.Location = New System.Drawing.Point(216, 16)
        Me.Frecce_1.Name = "Frecce_1"
        Me.Frecce_1.Size = New System.Drawing.Size(32, 26)
        Me.Frecce_1.TabIndex = 68
        Me.Frecce_1.TabStop = False
        Me.Frecce_1.Visible = False
        '
        'Frecce_0
        '
        Me.Frecce_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frecce_0.Image = CType(resources.GetObject("Frecce_0.Image"), System.Drawing.Image)
        Me.Frecce_0.Location = New System.Drawing.Point(176, 16)
        Me.Frecce_0.Name = "Frecce_0"
        Me.Frecce_0.Size = New System.Drawing.Size(32, 26)
        Me.Frecce_0.TabIndex = 69
        Me.Frecce_0.TabStop = False
        Me.Frecce_0.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(296, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(1, 9)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Label10"
        '
        'picLEDverdeON
        '
        Me.picLEDverdeON.Image = CType(resources.GetObject("picLEDverdeON.Image"), System.Drawing.Image)
        Me.picLEDverdeON.Location = New System.Drawing.Point(216, 8)
        Me.picLEDverdeON.Name = "picLEDverdeON"
        Me.picLEDverdeON.Size = New System.Drawing.Size(16, 16)
        Me.picLEDverdeON.TabIndex = 71
        Me.picLEDverdeON.TabStop = False
        Me.picLEDverdeON.Visible = False
        '
        'picLEDrossoON
        '
        Me.picLEDrossoON.Image = CType(resources.GetObject("picLEDrossoON.Image"), System.Drawing.Image)
        Me.picLEDrossoON.Location = New System.Drawing.Point(192, 8)
        Me.picLEDrossoON.Name = "picLEDrossoON"
        Me.picLEDrossoON.Size = New System.Drawing.Size(16, 16)
        Me.picLEDrossoON.TabIndex = 70
        Me.picLEDrossoON.TabStop = False
        Me.picLEDrossoON.Visible = False
        '
        'picPallaSerbatoio
        '
        Me.picPallaSerbatoio.BackColor = System.Drawing.Color.Gray
        Me.picPallaSerbatoio.Image = CType(resources.GetObject("picPallaSerbatoio.Image"), System.Drawing.Image)
        Me.picPallaSerbatoio.Location = New System.Drawing.Point(384, 32)
        Me.picPallaSerbatoio.Name = "picPallaSerbatoio"
        Me.picPallaSerbatoio.Size = New System.Drawing.Size(32, 32)
        Me.picPallaSerbatoio.TabIndex = 74
        Me.picPallaSerbatoio.TabStop = False
        Me.picPallaSerbatoio.Visible = False
        '
        'ShpS2
        '
        Me.ShpS2.BackColor = System.Drawing.Color.Red
        Me.ShpS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShpS2.Location = New System.Drawing.Point(8, 180)
        Me.ShpS2.Name = "ShpS2"
        Me.ShpS2.Size = New System.Drawing.Size(25, 9)
        Me.ShpS2.TabIndex = 75
        '
        'picSerbatoio
        '
        Me.picSerbatoio.Image = CType(resources.GetObject("picSerbatoio.Image"), System.Drawing.Image)
        Me.picSerbatoio.Location = New System.Drawing.Point(364, 7)
        Me.picSerbatoio.Name = "picSerbatoio"
        Me.picSerbatoio.Size = New System.Drawing.Size(80, 64)
        Me.picSerbatoio.TabIndex = 76
        Me.picSerbatoio.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.picRuotaD)
        Me.Frame1.Controls.Add(Me.picRuotaS)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.ShpS3)
        Me.Frame1.Controls.Add(Me.Shape6)
        Me.Frame1.Controls.Add(Me.Shape5)
        Me.Frame1.Controls.Add(Me.ShpParatia)
        Me.Frame1.Controls.Add(Me.Line18)
        Me.Frame1.Controls.Add(Me.picPallaCarrello)
        Me.Frame1.Controls.Add(Me.PictureBox1)
        Me.Frame1.Location = New System.Drawing.Point(32, 108)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(98, 96)
        Me.Frame1.TabIndex = 77
        '
        'picRuotaD
        '
        Me.picRuotaD.Image = CType(resources.GetObject("picRuotaD.Image"), System.Drawing.Image)
        Me.picRuotaD.Location = New System.Drawing.Point(76, 81)
        Me.picRuotaD.Name = "picRuotaD"
        Me.picRuotaD.Size = New System.Drawing.Size(16, 16)
        Me.picRuotaD.TabIndex = 84
        Me.picRuotaD.TabStop = False
        '
        'picRuotaS
        '
        Me.picRuotaS.Image = CType(resources.GetObject("picRuotaS.Image"), System.Drawing.Image)
        Me.picRuotaS.Location = New System.Drawing.Point(0, 81)
        Me.picRuotaS.Name = "picRuotaS"
        Me.picRuotaS.Size = New System.Drawing.Size(16, 16)
        Me.picRuotaS.TabIndex = 83
        Me.picRuotaS.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(77, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "S3"
        '
        'ShpS3
        '
        Me.ShpS3.BackColor = System.Drawing.Color.Red
        Me.ShpS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShpS3.Location = New System.Drawing.Point(64, 64)
        Me.ShpS3.Name = "ShpS3"
        Me.ShpS3.Size = New System.Drawing.Size(25, 9)
        Me.ShpS3.TabIndex = 77
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.Gray
        Me.Shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape6.Location = New System.Drawing.Point(72, 72)
        Me.Shape6.Name = "Shape6"
        Me.Shape6.Size = New System.Drawing.Size(25, 9)
        Me.Shape6.TabIndex = 78
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.Gray
        Me.Shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape5.Location = New System.Drawing.Point(0, 72)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.Size = New System.Drawing.Size(25, 9)
        Me.Shape5.TabIndex = 79
        '
        'ShpParatia
        '
        Me.ShpParatia.BackColor = System.Drawing.Color.Black
        Me.ShpParatia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShpParatia.Location = New System.Drawing.Point(24, 72)
        Me.ShpParatia.Name = "ShpParatia"
        Me.ShpParatia.Size = New System.Drawing.Size(49, 9)
        Me.ShpParatia.TabIndex = 80
        '
        'Line18
        '
        Me.Line18.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line18.Location = New System.Drawing.Point(44, 72)
        Me.Line18.Name = "Line18"
        Me.Line18.Size = New System.Drawing.Size(48, 1)
        Me.Line18.TabIndex = 81
        '
        'picPallaCarrello
        '
        Me.picPallaCarrello.BackColor = System.Drawing.Color.Gray
        Me.picPallaCarrello.Image = CType(resources.GetObject("picPallaCarrello.Image"), System.Drawing.Image)
        Me.picPallaCarrello.Location = New System.Drawing.Point(32, 40)
        Me.picPallaCarrello.Name = "picPallaCarrello"
        Me.picPallaCarrello.Size = New System.Drawing.Size(32, 32)
        Me.picPallaCarrello.TabIndex = 82
        Me.picPallaCarrello.TabStop = False
        Me.picPallaCarrello.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 64)
        Me.PictureBox1.TabIndex = 85
        Me.PictureBox1.TabStop = False
        '
        'picInterrupt
        '
        Me.picInterrupt.Image = CType(resources.GetObject("picInterrupt.Image"), System.Drawing.Image)
        Me.picInterrupt.Location = New System.Drawing.Point(64, 56)
        Me.picInterrupt.Name = "picInterrupt"
        Me.picInterrupt.Size = New System.Drawing.Size(16, 16)
        Me.picInterrupt.TabIndex = 78
        Me.picInterrupt.TabStop = False
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(158, 8)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(200, 184)
        Me.txtLog.TabIndex = 79
        Me.txtLog.Visible = False
        '
        'chkParallela
        '
        Me.chkParallela.AutoSize = True
        Me.chkParallela.ForeColor = System.Drawing.Color.Red
        Me.chkParallela.Location = New System.Drawing.Point(12, 82)
        Me.chkParallela.Name = "chkParallela"
        Me.chkParallela.Size = New System.Drawing.Size(140, 17)
        Me.chkParallela.TabIndex = 80
        Me.chkParallela.Text = "Uscita su porta Parallela"
        Me.chkParallela.UseVisualStyleBackColor = True
        '
        'FrmCarrello
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 227)
        Me.Controls.Add(Me.chkParallela)
        Me.Controls.Add(Me.picInterrupt)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.ShpS2)
        Me.Controls.Add(Me.picLEDverdeON)
        Me.Controls.Add(Me.picLEDrossoON)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblPalleInSerbatoio)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ShpS1)
        Me.Controls.Add(Me.ImgMovement)
        Me.Controls.Add(Me.Shape11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Shape9)
        Me.Controls.Add(Me.ShpSerbatoio)
        Me.Controls.Add(Me.Line12)
        Me.Controls.Add(Me.Frecce_1)
        Me.Controls.Add(Me.Frecce_0)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Shape10)
        Me.Controls.Add(Me.cmdInizio)
        Me.Controls.Add(Me.picPallaSerbatoio)
        Me.Controls.Add(Me.picSerbatoio)
        Me.Controls.Add(Me.txtLog)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(150, 80)
        Me.Name = "FrmCarrello"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Carrello"
        CType(Me.ImgMovement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frecce_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frecce_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLEDverdeON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLEDrossoON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPallaSerbatoio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSerbatoio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.picRuotaD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRuotaS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPallaCarrello, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterrupt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Shape10 As System.Windows.Forms.Label
    Public WithEvents TimerPalle As System.Windows.Forms.Timer
    Public WithEvents cmdInizio As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LblPalleInSerbatoio As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents ShpS1 As System.Windows.Forms.Label
    Public WithEvents ImgMovement As System.Windows.Forms.PictureBox
    Public WithEvents Shape11 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Shape9 As System.Windows.Forms.Label
    Public WithEvents ShpSerbatoio As System.Windows.Forms.Label
    Public WithEvents Line12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Frecce_1 As System.Windows.Forms.PictureBox
    Public WithEvents Frecce_0 As System.Windows.Forms.PictureBox
    Friend WithEvents picLEDverdeON As System.Windows.Forms.PictureBox
    Friend WithEvents picLEDrossoON As System.Windows.Forms.PictureBox
    Friend WithEvents picPallaSerbatoio As System.Windows.Forms.PictureBox
    Public WithEvents ShpS2 As System.Windows.Forms.Label
    Friend WithEvents picSerbatoio As System.Windows.Forms.PictureBox
    Friend WithEvents Frame1 As System.Windows.Forms.Panel
    Friend WithEvents picRuotaD As System.Windows.Forms.PictureBox
    Friend WithEvents picRuotaS As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ShpS3 As System.Windows.Forms.Label
    Public WithEvents Shape6 As System.Windows.Forms.Label
    Public WithEvents Shape5 As System.Windows.Forms.Label
    Public WithEvents ShpParatia As System.Windows.Forms.Label
    Public WithEvents Line18 As System.Windows.Forms.Label
    Friend WithEvents picPallaCarrello As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picInterrupt As System.Windows.Forms.PictureBox
    Friend WithEvents chkParallela As System.Windows.Forms.CheckBox
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBaseAddress As System.Windows.Forms.ComboBox
End Class
