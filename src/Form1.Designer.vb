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
End Class
