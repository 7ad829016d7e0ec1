Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents cmbBoxLen4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBoxLen3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBoxLen2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBoxLen1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtVoltage As System.Windows.Forms.TextBox
    Friend WithEvents bttnCalculate As System.Windows.Forms.Button
    Friend WithEvents cmbBoxNumSensors As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBoxLenUnits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBoxAWG As System.Windows.Forms.ComboBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblL3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblL4 As System.Windows.Forms.Label
    Friend WithEvents tmrMsg As System.Windows.Forms.Timer
    Friend WithEvents lblCalculatedVoltage As System.Windows.Forms.Label
    Friend WithEvents picBoxEZSImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBoxSqmm As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.picBoxEZSImage = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblL1 = New System.Windows.Forms.Label
        Me.lblL2 = New System.Windows.Forms.Label
        Me.lblL3 = New System.Windows.Forms.Label
        Me.lblL4 = New System.Windows.Forms.Label
        Me.cmbBoxLen1 = New System.Windows.Forms.ComboBox
        Me.cmbBoxLen2 = New System.Windows.Forms.ComboBox
        Me.cmbBoxLen3 = New System.Windows.Forms.ComboBox
        Me.cmbBoxLen4 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbBoxNumSensors = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbBoxLenUnits = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbBoxAWG = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbBoxSqmm = New System.Windows.Forms.ComboBox
        Me.bttnCalculate = New System.Windows.Forms.Button
        Me.lblCalculatedVoltage = New System.Windows.Forms.Label
        Me.txtVoltage = New System.Windows.Forms.TextBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMsg = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picBoxEZSImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picBoxEZSImage
        '
        Me.picBoxEZSImage.BackColor = System.Drawing.Color.White
        Me.picBoxEZSImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBoxEZSImage.Location = New System.Drawing.Point(8, 40)
        Me.picBoxEZSImage.Name = "picBoxEZSImage"
        Me.picBoxEZSImage.Size = New System.Drawing.Size(608, 160)
        Me.picBoxEZSImage.TabStop = False
        '
        'Panel1 to Panel6: the cable to and the body of units 4, 3 and 2
        '
        Me.Panel1.Location = New System.Drawing.Point(464, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(56, 158)
        Me.Panel2.Location = New System.Drawing.Point(520, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(95, 158)
        Me.Panel3.Location = New System.Drawing.Point(312, 41)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(56, 158)
        Me.Panel4.Location = New System.Drawing.Point(368, 41)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(96, 158)
        Me.Panel5.Location = New System.Drawing.Point(160, 41)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(56, 158)
        Me.Panel6.Location = New System.Drawing.Point(216, 41)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(96, 158)
        '
        'Panel7 to Panel10: one on each of units 1 to 4
        '
        Me.Panel7.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel7.Location = New System.Drawing.Point(104, 152)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(16, 12)
        Me.Panel8.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel8.Location = New System.Drawing.Point(256, 152)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(16, 12)
        Me.Panel9.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel9.Location = New System.Drawing.Point(408, 152)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(16, 12)
        Me.Panel10.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel10.Location = New System.Drawing.Point(560, 152)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(16, 12)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(608, 20)
        Me.Label10.Text = "Cable Length: L1 from the supply to unit 1, then L2 to L4 from each unit to the next"
        '
        'lblL1 to lblL4 and cmbBoxLen1 to cmbBoxLen4
        '
        Me.lblL1.Location = New System.Drawing.Point(16, 211)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(24, 20)
        Me.lblL1.Text = "L1:"
        Me.cmbBoxLen1.Location = New System.Drawing.Point(44, 208)
        Me.cmbBoxLen1.Name = "cmbBoxLen1"
        Me.cmbBoxLen1.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxLen1.TabIndex = 0
        Me.lblL2.Location = New System.Drawing.Point(168, 211)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(24, 20)
        Me.lblL2.Text = "L2:"
        Me.cmbBoxLen2.Location = New System.Drawing.Point(196, 208)
        Me.cmbBoxLen2.Name = "cmbBoxLen2"
        Me.cmbBoxLen2.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxLen2.TabIndex = 1
        Me.lblL3.Location = New System.Drawing.Point(320, 211)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(24, 20)
        Me.lblL3.Text = "L3:"
        Me.cmbBoxLen3.Location = New System.Drawing.Point(348, 208)
        Me.cmbBoxLen3.Name = "cmbBoxLen3"
        Me.cmbBoxLen3.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxLen3.TabIndex = 2
        Me.lblL4.Location = New System.Drawing.Point(472, 211)
        Me.lblL4.Name = "lblL4"
        Me.lblL4.Size = New System.Drawing.Size(24, 20)
        Me.lblL4.Text = "L4:"
        Me.cmbBoxLen4.Location = New System.Drawing.Point(500, 208)
        Me.cmbBoxLen4.Name = "cmbBoxLen4"
        Me.cmbBoxLen4.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxLen4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 247)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.Text = "Number of Cascaded Units:"
        '
        'cmbBoxNumSensors
        '
        Me.cmbBoxNumSensors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumSensors.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbBoxNumSensors.Location = New System.Drawing.Point(180, 244)
        Me.cmbBoxNumSensors.Name = "cmbBoxNumSensors"
        Me.cmbBoxNumSensors.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxNumSensors.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(312, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.Text = "Length Units:"
        '
        'cmbBoxLenUnits
        '
        Me.cmbBoxLenUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxLenUnits.Items.AddRange(New Object() {"feet", "metres"})
        Me.cmbBoxLenUnits.Location = New System.Drawing.Point(436, 244)
        Me.cmbBoxLenUnits.Name = "cmbBoxLenUnits"
        Me.cmbBoxLenUnits.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxLenUnits.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 279)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 20)
        Me.Label5.Text = "Wire Gauge (AWG):"
        '
        'cmbBoxAWG
        '
        Me.cmbBoxAWG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxAWG.Items.AddRange(New Object() {"14", "16", "18", "20", "22", "24", "26", "28", "30", "32"})
        Me.cmbBoxAWG.Location = New System.Drawing.Point(180, 276)
        Me.cmbBoxAWG.Name = "cmbBoxAWG"
        Me.cmbBoxAWG.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxAWG.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(312, 279)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.Text = "Wire Gauge (mm²):"
        '
        'cmbBoxSqmm
        '
        Me.cmbBoxSqmm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxSqmm.Items.AddRange(New Object() {"2.08", "1.31", "0.82", "0.52", "0.33", "0.21", "0.13", "0.08", "0.05", "0.03"})
        Me.cmbBoxSqmm.Location = New System.Drawing.Point(436, 276)
        Me.cmbBoxSqmm.Name = "cmbBoxSqmm"
        Me.cmbBoxSqmm.Size = New System.Drawing.Size(90, 21)
        Me.cmbBoxSqmm.TabIndex = 7
        '
        'bttnCalculate
        '
        Me.bttnCalculate.Location = New System.Drawing.Point(8, 312)
        Me.bttnCalculate.Name = "bttnCalculate"
        Me.bttnCalculate.Size = New System.Drawing.Size(100, 28)
        Me.bttnCalculate.TabIndex = 8
        Me.bttnCalculate.Text = "Calculate"
        '
        'lblCalculatedVoltage
        '
        Me.lblCalculatedVoltage.Location = New System.Drawing.Point(160, 319)
        Me.lblCalculatedVoltage.Name = "lblCalculatedVoltage"
        Me.lblCalculatedVoltage.Size = New System.Drawing.Size(150, 20)
        Me.lblCalculatedVoltage.Text = "Voltage at Last Unit (V):"
        '
        'txtVoltage
        '
        Me.txtVoltage.Location = New System.Drawing.Point(312, 316)
        Me.txtVoltage.Name = "txtVoltage"
        Me.txtVoltage.ReadOnly = True
        Me.txtVoltage.Size = New System.Drawing.Size(214, 20)
        Me.txtVoltage.TabIndex = 9
        '
        'lblMsg
        '
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(8, 352)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(608, 20)
        Me.lblMsg.Text = "Warning: the voltage at the last unit is just under 18 V."
        Me.lblMsg.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4})
        Me.MenuItem1.Text = "&Menu"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "&Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "E&xit"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'tmrMsg
        '
        Me.tmrMsg.Interval = 20
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(624, 380)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.picBoxEZSImage)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblL1)
        Me.Controls.Add(Me.cmbBoxLen1)
        Me.Controls.Add(Me.lblL2)
        Me.Controls.Add(Me.cmbBoxLen2)
        Me.Controls.Add(Me.lblL3)
        Me.Controls.Add(Me.cmbBoxLen3)
        Me.Controls.Add(Me.lblL4)
        Me.Controls.Add(Me.cmbBoxLen4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbBoxNumSensors)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbBoxLenUnits)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbBoxAWG)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbBoxSqmm)
        Me.Controls.Add(Me.bttnCalculate)
        Me.Controls.Add(Me.lblCalculatedVoltage)
        Me.Controls.Add(Me.txtVoltage)
        Me.Controls.Add(Me.lblMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "EZS Cascade Cable Length - Voltage at the Last Unit"
        CType(Me.picBoxEZSImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
