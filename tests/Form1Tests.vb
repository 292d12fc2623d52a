Imports System.IO

''' <summary>
''' The options window's jobs, driven through the default instances that the start joins.
''' </summary>
Public Class Form1Tests
    <Fact>
    Sub StartRestoresTheSettingsSavedLastTime()
        UI.Run(Sub()
                   ' prepare runs after the settings reset and before Form1 is shown, so these are
                   ' the values Form1 finds when it opens.
                   Start(Sub()
                             learnr.My.Settings.settextbox2 = "300"
                             learnr.My.Settings.settextbox3 = "saved text"
                             learnr.My.Settings.setchkbox2 = False
                             learnr.My.Settings.fltleft = 30
                             learnr.My.Settings.flttop = 40
                             learnr.My.Settings.bgcol = Drawing.Color.Red
                         End Sub)
                   Assert.Equal("saved text", Forms.floater.Label1.Text)
                   Assert.Equal(300, Forms.floater.Timer1.Interval)
                   ' A false setchkbox2 means the floater does not stay on top, as CheckBox2 does
                   ' in its own test.
                   Assert.False(Forms.floater.TopMost)
                   Assert.True(Forms.floater.Visible)
                   ' floater_Load places the window at fltleft and flttop.
                   Assert.Equal(New Drawing.Point(30, 40), Forms.floater.Location)
                   Assert.Equal(Drawing.Color.Red, Forms.floater.BackColor)
               End Sub)
    End Sub

    <Fact>
    Sub TheStartOpensForm1AndSavesWhatClosingItStores()
        UI.Run(Sub()
                   ' Clearing the default instances and resetting the settings lets the program's
                   ' own startup build fresh forms from the defaults.
                   Forms.Form1 = Nothing
                   Forms.floater = Nothing
                   learnr.My.Settings.Reset()
                   Dim floaterShown As Boolean
                   ' The timer first ticks once the message loop is running. It stops itself, so
                   ' its changes happen only once, and the test relies on closing Form1 to end
                   ' Application.Run.
                   Dim closer As New Timer With {.Interval = 100, .Enabled = True}
                   AddHandler closer.Tick, Sub()
                                               closer.Stop()
                                               ' The floater's visibility is recorded inside the
                                               ' loop, because the forms may be gone once the run
                                               ' returns.
                                               floaterShown = Forms.floater.Visible
                                               Forms.Form1.TextBox3.Text = "for next time"
                                               Forms.Form1.CheckBox2.Checked = False
                                               Forms.Form1.Close()
                                           End Sub
                   learnr.My.MyProject.Application.Run(New String() {})
                   Assert.True(floaterShown)
                   ' Reload reads the settings back from storage, so the checks see what closing
                   ' Form1 saved rather than the values held in memory.
                   learnr.My.Settings.Reload()
                   Assert.Equal("for next time", learnr.My.Settings.settextbox3)
                   Assert.False(learnr.My.Settings.setchkbox2)
               End Sub)
    End Sub

    <Fact>
    Sub TypedTextIsScrolledWhenThereIsNoSource()
        UI.Run(Sub()
                   Start()
                   ' Twenty copies of a 14-character phrase joined by single spaces make 299
                   ' characters, enough to wrap onto more than three lines at the floater's width.
                   Dim typed = String.Join(" ", Enumerable.Repeat("words to learn", 20))
                   Forms.Form1.TextBox3.Text = typed
                   Assert.Equal(typed, Forms.floater.Label1.Text)
                   ' The text wraps at the floater's width, and the pass lasts its whole height.
                   Assert.True(Forms.floater.Label1.Height > 3 * Forms.floater.Label1.Font.Height)
                   ' Because setHeight is the label's height negated, a pass ends only when the
                   ' label's top has risen above minus its height, so the whole text is off the
                   ' top.
                   Assert.Equal(-Forms.floater.Label1.Height, Forms.floater.setHeight)
               End Sub)
    End Sub

    <Fact>
    Sub TypedPathLoadsTheFile()
        UI.Run(Sub()
                   Start()
                   ' Scratch returns a path containing ":\", so it is read as a file.
                   Forms.Form1.TextBox1.Text = Scratch("notes.txt", "from the file")
                   Assert.Equal("from the file", Forms.floater.Label1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub UnreadablePathKeepsTheTextAndOtherTextGivesThePrompt()
        UI.Run(Sub()
                   Start()
                   Forms.Form1.TextBox3.Text = "old"
                   ' Scratch("x", "") makes x a file, so a path under it has a ":\" but cannot be
                   ' read, and the label keeps its earlier text.
                   Forms.Form1.TextBox1.Text = Scratch("x", "") + "\missing.txt"
                   Assert.Equal("old", Forms.floater.Label1.Text)
                   ' A value that is not a readable path replaces the label's text with the
                   ' prompt.
                   Forms.Form1.TextBox1.Text = "neither"
                   Assert.Equal("Please load some content to scroll...", Forms.floater.Label1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub IntervalFollowsTextBox2AndFallsBackTo50()
        UI.Run(Sub()
                   Start()
                   Forms.Form1.TextBox2.Text = "300"
                   Assert.Equal(300, Forms.floater.Timer1.Interval)
                   ' Non-numeric text and zero both fall back to 50; a Timer does not accept an
                   ' interval of zero.
                   Forms.Form1.TextBox2.Text = "fast"
                   Assert.Equal(50, Forms.floater.Timer1.Interval)
                   Forms.Form1.TextBox2.Text = "0"
                   Assert.Equal(50, Forms.floater.Timer1.Interval)
               End Sub)
    End Sub

    <Fact>
    Sub StayOnTopFollowsCheckBox2()
        UI.Run(Sub()
                   Start()
                   Forms.Form1.CheckBox2.Checked = False
                   Assert.False(Forms.floater.TopMost)
                   Forms.Form1.CheckBox2.Checked = True
                   Assert.True(Forms.floater.TopMost)
               End Sub)
    End Sub

    <Fact>
    Sub BgColourSetsAndSavesThePickedColourAndCancelKeepsIt()
        UI.Run(Sub()
                   Start()
                   ' Opens BG Colour on the given colour, ends the dialog with the given answer, and checks that
                   ' the floater and the setting are then red: picked, or kept from before.
                   Dim pick = Sub(colour As Drawing.Color, answer As DialogResult)
                                  ' Sets the dialog's DialogResult to close it. Disposing the
                                  ' timer first stops any further ticks.
                                  Dim closer As New Timer With {.Interval = 100, .Enabled = True}
                                  AddHandler closer.Tick, Sub()
                                                              Dim dialog = Form.ActiveForm
                                                              ' Until the colour dialog opens, the active form is
                                                              ' Form1 or none, so the tick skips.
                                                              If dialog Is Nothing OrElse dialog Is Forms.Form1 Then Return
                                                              closer.Dispose()
                                                              dialog.DialogResult = answer
                                                          End Sub
                                  Forms.Form1.ColorDialog1.Color = colour
                                  ' The click blocks inside the modal dialog until the timer
                                  ' answers it.
                                  Forms.Form1.Button2.PerformClick()
                                  Assert.Equal(Drawing.Color.Red, Forms.floater.BackColor)
                                  Assert.Equal(Drawing.Color.Red, learnr.My.Settings.bgcol)
                              End Sub
                   pick(Drawing.Color.Red, DialogResult.OK)
                   ' Cancel must leave the red picked by the first call, both on the floater and
                   ' in the saved setting.
                   pick(Drawing.Color.Blue, DialogResult.Cancel)
               End Sub)
    End Sub

    <Fact>
    Sub MinimisedAtStartTheOptionsWindowIsHidden()
        UI.Run(Sub()
                   ' prepare runs after Start sets setchkbox1 to False, so this True is the value
                   ' Form1 sees. Hiding can happen after Show returns, so the test waits for it.
                   Start(Sub() learnr.My.Settings.setchkbox1 = True)
                   UI.WaitFor(Function() Not Forms.Form1.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub DonateAsksTheBrowserForTheDonationPage()
        UI.Run(Sub()
                   Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "iexplore.log")
                   ' Deleting the log first means that any log found afterwards was written after
                   ' this click.
                   File.Delete(log)
                   Start()
                   Forms.Form1.Button5.PerformClick()
                   UI.WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("cmd=_donations"))
               End Sub)
    End Sub
End Class
