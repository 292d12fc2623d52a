Imports System.IO

''' <summary>
''' The floating scroller and the multi files list, through the options window that drives them.
''' </summary>
Public Class FloaterTests
    <Fact>
    Sub TextScrollsUpAndComesBackAtTheBottom()
        UI.Run(Sub()
                   Start()
                   Forms.Form1.TextBox3.Text = "scrolling"
                   ' An interval of 1 makes the floater's timer tick as often as it can, so a
                   ' whole pass ends quickly.
                   Forms.Form1.TextBox2.Text = "1"
                   Dim label = Forms.floater.Label1
                   Dim lowest = label.Top
                   ' Tracks the lowest Top seen so far. The wait ends on the first check where Top
                   ' has risen above it, which only happens once Timer1_Tick has moved the label
                   ' back below the bottom edge.
                   UI.WaitFor(Function()
                                  lowest = Math.Min(lowest, label.Top)
                                  Return label.Top > lowest
                              End Function)
                   ' Several ticks may run between two checks, each moving the label up by one
                   ' pixel, so both bounds allow a few pixels of slack.
                   Assert.True(lowest <= Forms.floater.setHeight + 3)
                   Assert.True(label.Top >= Forms.floater.ClientSize.Height - 3)
               End Sub)
    End Sub

    <Fact>
    Sub MultiFilesListPlaysEachEntryInTurn()
        UI.Run(Sub()
                   Dim list = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/learnyfiles.txt"
                   ' Each line of the list is the path of a scratch file, so the label's text
                   ' shows which entry was played.
                   File.WriteAllLines(list, {Scratch("a.txt", "alpha"), Scratch("b.txt", "bravo"), Scratch("c.txt", "charlie")})
                   Start()
                   Forms.Form1.TextBox2.Text = "1"
                   Forms.Form1.CheckBox3.Checked = True
                   Dim label = Forms.floater.Label1
                   Assert.Equal("alpha", label.Text)
                   ' After the third entry the list starts again at the first, rather than
                   ' stopping at its end.
                   For Each expected In {"bravo", "charlie", "alpha"}
                       Dim shown = label.Text
                       ' The text changes only when a pass ends and the floater calls domulti.
                       UI.WaitFor(Function() label.Text <> shown)
                       Assert.Equal(expected, label.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub ListEditorSavesTheListAndShowsItAgain()
        UI.Run(Sub()
                   ' The two lines are joined by vbCrLf, so the round trip must keep the line
                   ' break as it is.
                   Dim listText = "http://localhost/" + vbCrLf + "C:\notes.txt"
                   Forms.Multifiles.Show()
                   Forms.Multifiles.TextBox1.Text = listText
                   Forms.Multifiles.Button1.PerformClick()
                   Forms.Multifiles.Close()
                   Assert.Equal(listText, File.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/learnyfiles.txt"))
                   ' The closed form was disposed, so a new one opens with an empty box, and only
                   ' Multifiles_Load reading the file can fill it.
                   Forms.Multifiles.Show()
                   Assert.Equal(listText, Forms.Multifiles.TextBox1.Text)
                   Forms.Multifiles.Close()
               End Sub)
    End Sub
End Class
