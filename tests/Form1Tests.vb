' Each test drives Form1 through its own controls, as a user does, in one class so that they run
' one after another on a single display.
Public Class Form1Tests

    ' Runs Form1's Sub Main, handing the open main window to act once it is up; a second tick
    ' closes a window that act left open, so that Main always returns.
    Private Shared Sub RunMain(act As Action(Of Form1))
        Dim ticks As Integer = 0
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ticks += 1
                               Dim f As Form1 = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                               If f Is Nothing Then Return
                               ' Only the first tick that finds the window runs act; each later
                               ' tick closes it, so a test that leaves the window open still lets
                               ' Main return.
                               If ticks = 1 Then act(f) Else f.Close()
                           End Sub
        t.Start()
        ' Main blocks here until the main window closes, and the timer's ticks arrive through that
        ' same message loop.
        Form1.Main()
        ' Starts at 152 so that the assertion after RunMain fails both when act never ran and when
        ' Panel7 is still at 152.
        t.Dispose()
    End Sub

    Private Shared Function ShowForm1() As Form1
        Dim f As New Form1
        f.Show()
        ' Pumps pending messages so the window's load and show handlers have run before a test
        ' reads any control.
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Calculate(f As Form1, units As Integer, lenUnits As Integer, awg As Integer, ParamArray lengths As String())
        ' Index is one less than the unit count, so 4 units selects index 3.
        f.cmbBoxNumSensors.SelectedIndex = units - 1
        f.cmbBoxLenUnits.SelectedIndex = lenUnits
        f.cmbBoxAWG.SelectedIndex = awg
        Dim boxes = {f.cmbBoxLen1, f.cmbBoxLen2, f.cmbBoxLen3, f.cmbBoxLen4}
        For k = 0 To 3
            ' Boxes past the given lengths are cleared, so text left by an earlier call in the
            ' same test cannot count as a length.
            boxes(k).Text = If(k < lengths.Length, lengths(k), "")
        Next
        f.bttnCalculate.PerformClick()
    End Sub

    ' Clicks Calculate and returns the text of the message box it opens, closing it, or Nothing.
    Private Shared Function CalculateMessage(f As Form1, units As Integer, ParamArray lengths As String()) As String
        Dim text As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The first open modal form is taken to be the message box; the
                               ' timer still ticks while that box runs its own modal loop.
                               Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Modal)
                               If box Is Nothing Then Return
                               ' Reads the box's non-public UIAMessage property by reflection,
                               ' since the message box exposes no public text property.
                               text = box.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                               ' The timer stops before the box closes, so the text is read only
                               ' once and a later modal form is left alone.
                               t.Stop()
                               box.Close()
                           End Sub
        t.Start()
        ' Length units and gauge stay fixed at indexes 0 and 4, so only the unit count and lengths
        ' vary between calls.
        Calculate(f, units, 0, 4, lengths)
        t.Dispose()
        Return text
    End Function

    <Fact>
    Public Sub StartShowsDefaultsAndMovesPanels()
        Dim top As Integer = 152
        RunMain(Sub(main)
                    top = main.Panel7.Top
                    Assert.Equal("22", main.cmbBoxAWG.Text)
                    Assert.Equal("0.33", main.cmbBoxSqmm.Text)
                    Assert.Equal("4", main.cmbBoxNumSensors.Text)
                    Assert.Equal("feet", main.cmbBoxLenUnits.Text)
                    Assert.Same(main.cmbBoxLen1, main.ActiveControl)
                    Assert.False({main.Panel1, main.Panel2, main.Panel3, main.Panel4, main.Panel5, main.Panel6}.Any(Function(p) p.Visible))
                    Assert.True({main.Panel7, main.Panel8, main.Panel9, main.Panel10}.All(Function(p) p.Visible))
                End Sub)
        Assert.NotEqual(152, top)
    End Sub

    <Fact>
    Public Sub NumberOfUnitsCoversTheUnitsBeyondAndSetsTheLengthsUsed()
        Using f = ShowForm1()
            Dim panels = {f.Panel1, f.Panel2, f.Panel3, f.Panel4, f.Panel5, f.Panel6}
            For units = 1 To 4
                f.cmbBoxNumSensors.SelectedIndex = units - 1
                ' Each added unit uncovers two panels: 1 unit leaves 6 covered, 3 units leave 2,
                ' and 4 units leave none.
                Dim covered = 8 - 2 * units
                Assert.Equal(Enumerable.Range(0, 6).Select(Function(k) k < covered), panels.Select(Function(p) p.Visible))
            Next
            Calculate(f, 2, 0, 4, "10", "10")
            ' Compared as a number to 9 decimal places rather than as text, so the display format
            ' of the result does not matter.
            Assert.Equal(19.91, CDbl(f.txtVoltage.Text), 9)
        End Using
    End Sub

    <Fact>
    Public Sub GaugeListsMirrorEachOther()
        Using f = ShowForm1()
            f.cmbBoxAWG.SelectedIndex = 7
            Assert.Equal("0.08", f.cmbBoxSqmm.Text)
            f.cmbBoxSqmm.SelectedIndex = 0
            Assert.Equal("14", f.cmbBoxAWG.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateShowsTheVoltageAtTheLastUnit()
        Using f = ShowForm1()
            Calculate(f, 4, 0, 4, "10", "10", "10", "10")
            ' Compared as exact text, so this also fixes how the result is formatted.
            Assert.Equal("19.175", f.txtVoltage.Text)
            Assert.Equal(Color.GreenYellow, f.txtVoltage.BackColor)
            Assert.False(f.lblMsg.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HelpOpensBesideTheMainWindow()
        Using f = ShowForm1()
            f.MenuItem2.PerformClick()
            Using help = Application.OpenForms.OfType(Of frmHelp)().Single()
                Assert.True(help.Visible)
                Assert.Contains("Calculate", help.txtHelp.Text)
                Assert.Equal(0, help.txtHelp.SelectionLength)
                Calculate(f, 1, 0, 4, "10")
                Assert.NotEqual("", f.txtVoltage.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindowAndEndsTheProgram()
        Dim f As Form1 = Nothing
        RunMain(Sub(main)
                    f = main
                    main.MenuItem4.PerformClick()
                End Sub)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub BadLengthsShowAMessageAndCalculateNothing()
        Using f = ShowForm1()
            ' Each bad length yields a message naming its box and moves focus there: an empty L1,
            ' a non-numeric L2 and a zero L4 are all rejected.
            Assert.Equal("Select proper Cable length for L1:", CalculateMessage(f, 1, ""))
            Assert.Same(f.cmbBoxLen1, f.ActiveControl)
            Assert.Equal("Select proper Cable length for L2:", CalculateMessage(f, 2, "10", "abc"))
            Assert.Same(f.cmbBoxLen2, f.ActiveControl)
            Assert.Equal("Select proper Cable length for L4:", CalculateMessage(f, 4, "10", "10", "10", "0"))
            Assert.Same(f.cmbBoxLen4, f.ActiveControl)
            ' After the rejected calls the voltage box is still empty, so a rejected length stops
            ' the calculation before anything is shown.
            Assert.Equal("", f.txtVoltage.Text)
            ' Nothing means no modal box opened during the call; with 3 units only three lengths
            ' are read, so the empty fourth box is not checked.
            Assert.Null(CalculateMessage(f, 3, "10", "10", "10"))
            Assert.NotEqual("", f.txtVoltage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MetresUseThePerMetreResistanceAndLowVoltageIsRed()
        Using f = ShowForm1()
            Calculate(f, 4, 1, 4, "10", "10", "10", "10")
            Assert.Equal(16.805, CDbl(f.txtVoltage.Text), 9)
            Assert.Equal(Color.Red, f.txtVoltage.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub NegativeResultIsShownAsZeroInRed()
        Using f = ShowForm1()
            ' One unit on 1000 metres at gauge index 9 yields a negative value, which is shown as
            ' 0.
            Calculate(f, 1, 1, 9, "1000")
            Assert.Equal("0", f.txtVoltage.Text)
            Assert.Equal(Color.Red, f.txtVoltage.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub JustUnder18VoltsIsYellowWithABlinkingWarning()
        Using f = ShowForm1()
            Calculate(f, 4, 0, 4, "21.6", "21.6", "21.6", "21.6")
            Assert.Equal(17.957, CDbl(f.txtVoltage.Text), 9)
            Assert.Equal(Color.Yellow, f.txtVoltage.BackColor)
            Assert.True(f.lblMsg.Visible)
            Assert.True(f.tmrMsg.Enabled)
            ' A later in-range result must hide the warning and stop its blink timer, not just
            ' change the color.
            Calculate(f, 4, 0, 4, "10", "10", "10", "10")
            Assert.False(f.lblMsg.Visible)
            Assert.False(f.tmrMsg.Enabled)
        End Using
    End Sub

End Class
