Partial Class frmHelp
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

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.TabIndex = 0
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "1. Choose the Number of Cascaded Units, 1 to 4." & vbCrLf & _
            "2. Choose the Wire Gauge, by AWG or by mm². The two lists follow each other." & vbCrLf & _
            "3. Choose the Length Units: feet or metres." & vbCrLf & _
            "4. Enter the Cable Lengths L1 to Ln: L1 from the power supply to the first unit, " & _
            "each next length from one unit to the next." & vbCrLf & _
            "5. Press Calculate." & vbCrLf & vbCrLf & _
            "The result is the voltage at the last unit. It starts from the 24 V supply less its " & _
            "15% tolerance, less the drop of the 0.5 A output current over L1 and of the 0.25 A " & _
            "drawn by each unit over the cables that carry it." & vbCrLf & vbCrLf & _
            "Green-yellow: 18 V and above." & vbCrLf & _
            "Yellow, with a blinking warning: just under 18 V." & vbCrLf & _
            "Red: 17.9 V or below."
        '
        'frmHelp
        '
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.txtHelp)
        Me.Name = "frmHelp"
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
