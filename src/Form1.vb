''' <summary>
''' Estimates the voltage left after the supply is derated and cable and unit drops are taken off,
''' for up to four cable lengths, and animates a diagram beside the result. The unit-count combo box
''' sets numUnits and shows or hides Panel1 to Panel6 over the picture. The gauge and length-unit
''' combo boxes choose which resistance-per-length value is used. On Calculate, the initLength
''' routine that matches numUnits parses the lengths into L0 to L3, and the drops are subtracted
''' from the derated supply. The result is colour-coded, tmrMsg blinks lblMsg in a narrow band just
''' under 18, and Timer1 keeps Panel7 to Panel10 scrolling.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nominal supply voltage; bttnCalculate_Click first reduces it by varSupply percent.
    ''' </summary>
    Private vSupply As Double = 24.0
    ''' <summary>
    ''' Drop on the OSSD pair over the first length only: iOssd times resistance times L0, with the
    ''' length doubled.
    ''' </summary>
    Private vOssd As Double
    Private vOut As Double
    ''' <summary>
    ''' Supply tolerance in percent: 15 percent of 24 takes 3.6 off, so every result starts from
    ''' 20.4 before any cable drop.
    ''' </summary>
    Private varSupply As Double = 15.0
    Private iOssd As Double = 0.5
    ''' <summary>
    ''' iUnit and iEstop are always added together, so each unit counted in a drop formula draws
    ''' 0.25.
    ''' </summary>
    Private iUnit As Double = 0.24
    Private iEstop As Double = 0.01
    ''' <summary>
    ''' Resistance per length for the selected gauge; the per-foot value is used when lenUnits is 0
    ''' and the per-metre value when it is 1.
    ''' </summary>
    Private resperLenft As Double
    Private resperLenmt As Double
    ''' <summary>
    ''' Drops for the four cable segments; segments 3 and 4 are clamped at zero because their unit
    ''' multiplier goes negative when fewer segments are in use.
    ''' </summary>
    Private dropUnit1 As Double
    Private dropUnit2 As Double
    Private dropUnit3 As Double
    Private dropUnit4 As Double
    ''' <summary>
    ''' Cable lengths read from cmbBoxLen1 to cmbBoxLen4; a length keeps its last value if the
    ''' current unit count does not re-read it.
    ''' </summary>
    Private L0 As Double = 0.0
    Private L1 As Double = 0.0
    Private L2 As Double = 0.0
    Private L3 As Double = 0.0
    Private i As Integer = 0
    Private dsplyCounter As Integer = 0
    ''' <summary>
    ''' Index into the ten-entry resistance table, taken from cmbBoxAWG's SelectedIndex.
    ''' </summary>
    Private valAWG As Integer
    Private valSqmm As Integer
    ''' <summary>
    ''' Starts at -1 so that Calculate reports a missing unit until a combo box handler assigns it;
    ''' initControls selects index 0, and that raises the handler.
    ''' </summary>
    Private lenUnits As Integer = -1
    Private numUnits As Integer = -1
    ''' <summary>
    ''' Set by the matching initLength routine; bttnCalculate_Click stops when the flag is still
    ''' False after the call.
    ''' </summary>
    Private lenval1 As Boolean
    Private lenval2 As Boolean
    Private lenval3 As Boolean
    Private lenval4 As Boolean

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Entry point: runs Form1 on a single-threaded apartment thread, as Windows Forms requires;
    ''' closing the form ends Application.Run and the program.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must come after InitializeComponent, because it sets properties on the controls that
        ' call creates.
        initControls()
    End Sub

    Public Sub initControls()

        'Length inputs and labels
        cmbBoxLen1.Visible = True
        lblL1.Visible = True
        cmbBoxLen2.Visible = True
        lblL2.Visible = True
        cmbBoxLen3.Visible = True
        lblL3.Visible = True
        cmbBoxLen4.Visible = True
        lblL4.Visible = True

        'Combo Boxes
        cmbBoxAWG.SelectedIndex = 4
        cmbBoxNumSensors.SelectedIndex = 3
        cmbBoxLenUnits.SelectedIndex = 0

        'Ensure input control has the focus
        cmbBoxLen1.Focus()

        'Animation
        Panel7.Top = 152
        Panel8.Top = 152
        Panel9.Top = 152
        Panel10.Top = 152

        ' Hidden after the unit-count handler has already run, which leaves the same state that
        ' index 3 produces.
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False
        Panel6.Visible = False

        Panel7.Visible = True
        Panel8.Visible = True
        Panel9.Visible = True
        Panel10.Visible = True

        picBoxEZSImage.Refresh()

    End Sub

    Private Sub tmrMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMsg.Tick

        ' Gives a 75-tick blink cycle: after a reset to 75, the label shows while the counter runs
        ' from 74 down to 10 (65 ticks) and is hidden from 9 down to 0 (10 ticks), then the
        ' counter resets.
        dsplyCounter -= 1

        If dsplyCounter >= 10 Then
            lblMsg.Visible = True
        ElseIf dsplyCounter < 10 Then
            lblMsg.Visible = False
        End If

        If dsplyCounter <= 0 Then
            dsplyCounter = 75
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Each panel moves up 2 pixels per tick; on reaching 54 or less it jumps back to 170.
        ' Starting from 152 on even steps, the panels settle between 56 and 170 after each tick.
        Panel7.Top = Panel7.Top - 2

        If Panel7.Top <= 54 Then
            Panel7.Top = 54 + 116
        End If

        Panel8.Top = Panel8.Top - 2

        If Panel8.Top <= 54 Then
            Panel8.Top = 54 + 116
        End If

        Panel9.Top = Panel9.Top - 2

        If Panel9.Top <= 54 Then
            Panel9.Top = 54 + 116
        End If

        Panel10.Top = Panel10.Top - 2

        If Panel10.Top <= 54 Then
            Panel10.Top = 54 + 116
        End If

    End Sub

    Private Sub cmbBoxLenUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBoxLenUnits.SelectedIndexChanged
        lenUnits = cmbBoxLenUnits.SelectedIndex
    End Sub

    Private Sub cmbBoxSqmm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBoxSqmm.SelectedIndexChanged
        ' The two gauge lists are kept at the same index. The echo back into the other handler
        ' stops because ComboBox only raises SelectedIndexChanged when the index actually changes.
        cmbBoxAWG.SelectedIndex = cmbBoxSqmm.SelectedIndex
    End Sub

    Private Sub cmbBoxAWG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBoxAWG.SelectedIndexChanged
        cmbBoxSqmm.SelectedIndex = cmbBoxAWG.SelectedIndex
    End Sub

    Private Sub cmbBoxNumSensors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBoxNumSensors.SelectedIndexChanged

        numUnits = cmbBoxNumSensors.SelectedIndex

        ' Index 0 shows all six panels, index 1 shows four, index 2 shows two and index 3 hides
        ' them all. Each panel is refreshed at once so the picture updates without waiting for the
        ' next paint.
        Select Case numUnits
            Case 0
                picBoxEZSImage.Refresh()
                Panel1.Visible = True
                Panel1.Refresh()
                Panel2.Visible = True
                Panel2.Refresh()
                Panel3.Visible = True
                Panel3.Refresh()
                Panel4.Visible = True
                Panel4.Refresh()
                Panel5.Visible = True
                Panel5.Refresh()
                Panel6.Visible = True
                Panel6.Refresh()
            Case 1
                picBoxEZSImage.Refresh()
                Panel1.Visible = True
                Panel1.Refresh()
                Panel2.Visible = True
                Panel2.Refresh()
                Panel3.Visible = True
                Panel3.Refresh()
                Panel4.Visible = True
                Panel4.Refresh()
                Panel5.Visible = False
                Panel5.Refresh()
                Panel6.Visible = False
                Panel6.Refresh()
            Case 2
                picBoxEZSImage.Refresh()
                Panel1.Visible = True
                Panel1.Refresh()
                Panel2.Visible = True
                Panel2.Refresh()
                Panel3.Visible = False
                Panel3.Refresh()
                Panel4.Visible = False
                Panel4.Refresh()
                Panel5.Visible = False
                Panel5.Refresh()
                Panel6.Visible = False
                Panel6.Refresh()
            Case 3
                picBoxEZSImage.Refresh()
                Panel1.Visible = False
                Panel1.Refresh()
                Panel2.Visible = False
                Panel2.Refresh()
                Panel3.Visible = False
                Panel3.Refresh()
                Panel4.Visible = False
                Panel4.Refresh()
                Panel5.Visible = False
                Panel5.Refresh()
                Panel6.Visible = False
                Panel6.Refresh()
        End Select
    End Sub


    ''' <summary>
    ''' Validates only L1, for unit-count index 0. Text must pass IsNumeric and be greater than
    ''' zero; otherwise a message is shown, focus moves to that box and lenval1 stays False.
    ''' </summary>
    Public Sub initLength1()

        lenval1 = False
        If IsNumeric(cmbBoxLen1.Text) Then
            ' The string is compared with 0 by implicit numeric conversion, which is reached only
            ' after IsNumeric has accepted it.
            If cmbBoxLen1.Text > 0 Then
                L0 = CDbl(cmbBoxLen1.Text)
            Else
                MsgBox("Select proper Cable length for L1:")
                cmbBoxLen1.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L1:")
            cmbBoxLen1.Focus()
            Return
        End If
        lenval1 = True

    End Sub

    ''' <summary>
    ''' Same checks as initLength1, applied to L1 and then L2; the first failing box gets the
    ''' message and focus, and lenval2 stays False.
    ''' </summary>
    Public Sub initLength2()

        lenval2 = False
        If IsNumeric(cmbBoxLen1.Text) Then
            If cmbBoxLen1.Text > 0 Then
                L0 = CDbl(cmbBoxLen1.Text)
            Else
                MsgBox("Select proper Cable length for L1:")
                cmbBoxLen1.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L1:")
            cmbBoxLen1.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen2.Text) Then
            If cmbBoxLen2.Text > 0 Then
                L1 = CDbl(cmbBoxLen2.Text)
            Else
                MsgBox("Select proper Cable length for L2:")
                cmbBoxLen2.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L2:")
            cmbBoxLen2.Focus()
            Return
        End If

        lenval2 = True

    End Sub


    ''' <summary>
    ''' Checks L1 to L3 in order and stops at the first invalid one; lenval3 is set only if all
    ''' three pass.
    ''' </summary>
    Public Sub initLength3()

        lenval3 = False
        If IsNumeric(cmbBoxLen1.Text) Then
            If cmbBoxLen1.Text > 0 Then
                L0 = CDbl(cmbBoxLen1.Text)
            Else
                MsgBox("Select proper Cable length for L1:")
                cmbBoxLen1.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L1:")
            cmbBoxLen1.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen2.Text) Then
            If cmbBoxLen2.Text > 0 Then
                L1 = CDbl(cmbBoxLen2.Text)
            Else
                MsgBox("Select proper Cable length for L2:")
                cmbBoxLen2.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L2:")
            cmbBoxLen2.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen3.Text) Then
            If cmbBoxLen3.Text > 0 Then
                L2 = CDbl(cmbBoxLen3.Text)
            Else
                MsgBox("Select proper Cable length for L3:")
                cmbBoxLen3.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L3:")
            cmbBoxLen3.Focus()
            Return
        End If

        lenval3 = True

    End Sub

    ''' <summary>
    ''' Checks all four lengths in order; lenval4 is True only when L0 to L3 have all been parsed.
    ''' </summary>
    Public Sub initLength4()

        lenval4 = False
        If IsNumeric(cmbBoxLen1.Text) Then
            If cmbBoxLen1.Text > 0 Then
                L0 = CDbl(cmbBoxLen1.Text)
            Else
                MsgBox("Select proper Cable length for L1:")
                cmbBoxLen1.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L1:")
            cmbBoxLen1.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen2.Text) Then
            If cmbBoxLen2.Text > 0 Then
                L1 = CDbl(cmbBoxLen2.Text)
            Else
                MsgBox("Select proper Cable length for L2:")
                cmbBoxLen2.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L2:")
            cmbBoxLen2.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen3.Text) Then
            If cmbBoxLen3.Text > 0 Then
                L2 = CDbl(cmbBoxLen3.Text)
            Else
                MsgBox("Select proper Cable length for L3:")
                cmbBoxLen3.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L3:")
            cmbBoxLen3.Focus()
            Return
        End If

        If IsNumeric(cmbBoxLen4.Text) Then
            If cmbBoxLen4.Text > 0 Then
                L3 = CDbl(cmbBoxLen4.Text)
            Else
                MsgBox("Select proper Cable length for L4:")
                cmbBoxLen4.Focus()
                Return
            End If
        Else
            MsgBox("Select proper Cable length for L4:")
            cmbBoxLen4.Focus()
            Return
        End If

        lenval4 = True

    End Sub

    Private Sub bttnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalculate.Click

        ' numUnits picks how many lengths must be valid: index 0 needs one and index 3 needs four.
        ' Any other value, including the initial -1, asks the user to choose.
        Select Case numUnits
            Case 0
                initLength1()
                If lenval1 = False Then
                    Return
                End If
            Case 1
                initLength2()
                If lenval2 = False Then
                    Return
                End If
            Case 2
                initLength3()
                If lenval3 = False Then
                    Return
                End If
            Case 3
                initLength4()
                If lenval4 = False Then
                    Return
                End If
            Case Else
                MsgBox("Select Number of Cascaded Units:")
                cmbBoxNumSensors.Focus()
                Return
        End Select

        ' An empty Text is treated as no gauge chosen; otherwise the index, not the text, selects
        ' the row of the resistance table.
        If cmbBoxAWG.Text <> "" Then
            valAWG = cmbBoxAWG.SelectedIndex
        Else
            MsgBox("Select Wire Gauge:")
            cmbBoxAWG.Focus()
            Return
        End If

        ' Ten gauges, indexes 0 to 9, each with a per-foot and a per-metre resistance; the
        ' per-metre value is about 3.28 times the per-foot value.
        Select Case valAWG
            Case 0
                resperLenft = 0.00273
                resperLenmt = 0.009
            Case 1
                resperLenft = 0.00435
                resperLenmt = 0.0147
            Case 2
                resperLenft = 0.00692
                resperLenmt = 0.023
            Case 3
                resperLenft = 0.0109
                resperLenmt = 0.036
            Case 4
                resperLenft = 0.0175
                resperLenmt = 0.057
            Case 5
                resperLenft = 0.0277
                resperLenmt = 0.091
            Case 6
                resperLenft = 0.0444
                resperLenmt = 0.146
            Case 7
                resperLenft = 0.071
                resperLenmt = 0.232
            Case 8
                resperLenft = 0.114
                resperLenmt = 0.3674
            Case 9
                resperLenft = 0.1641
                resperLenmt = 0.578
            Case Else
                MsgBox("Select Wire Gauge:")
                cmbBoxAWG.Focus()
                Return
        End Select

        Try

            If lenUnits = 0 Then
                ' Worked example: feet, gauge index 4 (0.0175), numUnits 0, L0 = 100 gives vOssd =
                ' 0.5*2*0.0175*100 = 1.75 and dropUnit1 = 0.25*1*(3.5+0.07) = 0.8925. vOut =
                ' 20.4-1.75-0.8925 = 17.7575, which shows red.
                vOssd = iOssd * 2 * resperLenft * L0
                ' Segment k carries the current of every unit beyond it, hence multipliers
                ' numUnits+1, numUnits, numUnits-1 and numUnits-2; the fixed 0.07 is added per
                ' segment before that multiplication.
                dropUnit1 = (iUnit + iEstop) * (numUnits + 1) * (L0 * resperLenft * 2 + 0.07)
                dropUnit2 = (iUnit + iEstop) * numUnits * (L1 * resperLenft * 2 + 0.07)
                dropUnit3 = (iUnit + iEstop) * (numUnits - 1) * (L2 * resperLenft * 2 + 0.07)
                dropUnit4 = (iUnit + iEstop) * (numUnits - 2) * (L3 * resperLenft * 2 + 0.07)
                If dropUnit3 < 0 Then
                    dropUnit3 = 0
                End If
                If dropUnit4 < 0 Then
                    dropUnit4 = 0
                End If
                ' The result is floored at zero, so long runs show 0 rather than a negative
                ' voltage.
                vOut = vSupply - (varSupply * vSupply / 100) - vOssd - dropUnit1 - dropUnit2 - dropUnit3 - dropUnit4
                If vOut < 0 Then
                    vOut = 0
                End If
                txtVoltage.Text = CStr(vOut)
                ' Three bands: strictly between 17.9 and 18 is yellow and starts the blinking
                ' message with a fresh 75-tick counter; 17.9 or less is red; 18 or more is
                ' GreenYellow. Both red and GreenYellow stop the message.
                If vOut > 17.9 And vOut < 18 Then
                    txtVoltage.BackColor = Color.Yellow
                    tmrMsg.Enabled = True
                    dsplyCounter = 75
                    lblMsg.Visible = True
                ElseIf vOut <= 17.9 Then
                    txtVoltage.BackColor = Color.Red
                    tmrMsg.Enabled = False
                    lblMsg.Visible = False
                Else
                    txtVoltage.BackColor = Color.GreenYellow
                    tmrMsg.Enabled = False
                    lblMsg.Visible = False
                End If
            ElseIf lenUnits = 1 Then
                ' Same formulas as the feet branch, using the per-metre resistance.
                vOssd = iOssd * 2 * resperLenmt * L0
                dropUnit1 = (iUnit + iEstop) * (numUnits + 1) * (L0 * resperLenmt * 2 + 0.07)
                dropUnit2 = (iUnit + iEstop) * numUnits * (L1 * resperLenmt * 2 + 0.07)
                dropUnit3 = (iUnit + iEstop) * (numUnits - 1) * (L2 * resperLenmt * 2 + 0.07)
                dropUnit4 = (iUnit + iEstop) * (numUnits - 2) * (L3 * resperLenmt * 2 + 0.07)
                If dropUnit3 < 0 Then
                    dropUnit3 = 0
                End If
                If dropUnit4 < 0 Then
                    dropUnit4 = 0
                End If
                vOut = vSupply - (varSupply * vSupply / 100) - vOssd - dropUnit1 - dropUnit2 - dropUnit3 - dropUnit4
                If vOut < 0 Then
                    vOut = 0
                End If
                txtVoltage.Text = CStr(vOut)
                If vOut > 17.9 And vOut < 18 Then
                    txtVoltage.BackColor = Color.Yellow
                    tmrMsg.Enabled = True
                    lblMsg.Visible = True
                    dsplyCounter = 75
                ElseIf vOut <= 17.9 Then
                    txtVoltage.BackColor = Color.Red
                    tmrMsg.Enabled = False
                    lblMsg.Visible = False
                Else
                    txtVoltage.BackColor = Color.GreenYellow
                    tmrMsg.Enabled = False
                    lblMsg.Visible = False
                End If

            Else
                ' Reached only if lenUnits is neither 0 nor 1; the lengths have already been
                ' validated at this point.
                MsgBox("Select length Units:")
                cmbBoxLenUnits.Focus()
                Return
            End If

        Catch ex As Exception
            ' Any exception during the arithmetic or display leaves the earlier result on screen,
            ' with only this generic message.
            MsgBox(" Error calculating Voltage drop: ")
        End Try

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Opens a new help window each time, non-modal, so several copies can be open at once.
        ' SelectionLength is cleared before the window is shown.
        Dim frmHelp As New frmHelp

        frmHelp.txtHelp.SelectionLength = 0
        frmHelp.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Closing the main form ends Application.Run in Main, which exits the program.
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
