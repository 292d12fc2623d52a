' Drives a scrolling text display: the form takes a source (a web address, a local file path or
' typed text), turns it into plain text in TextBox3, and pushes that text into the floater form's
' Label1 together with a negated label height in setHeight. Web sources load in the hidden
' WebBrowser1, and a polling timer copies the page text once loading completes. A list mode reads
' learnyfiles.txt in My Documents and loads one entry per domulti call, with nextEntry keeping the
' position between calls. Text boxes, check boxes and the floater colour are restored on load and
' saved on closing. Change handlers do most of the work, so assigning control values in code sets
' off the same loading paths.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Zero-based index of the learnyfiles.txt line that domulti loads next; TextBox1_TextChanged
    ''' and CheckBox3_CheckedChanged reset it to 0.
    ''' </summary>
    Dim nextEntry As Integer = 0

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.settextbox1 = TextBox1.Text
        My.Settings.settextbox2 = TextBox2.Text
        My.Settings.settextbox3 = TextBox3.Text
        My.Settings.setchkbox1 = CheckBox1.Checked
        My.Settings.setchkbox2 = CheckBox2.Checked
        My.Settings.setchkbox3 = CheckBox3.Checked
        My.Settings.fltleft = floater.Left
        My.Settings.flttop = floater.Top
        My.Settings.bgcol = floater.BackColor
        ' Disposing the tray icon as the form closes removes it from the notification area.
        NotifyIcon1.Dispose()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each assignment raises the matching change handler when the stored value differs from
        ' the current one. Loading TextBox1, TextBox2 or CheckBox3 here can therefore already load
        ' content, set the floater interval or call domulti before the branches below run.
        TextBox1.Text = My.Settings.settextbox1
        TextBox2.Text = My.Settings.settextbox2
        TextBox3.Text = My.Settings.settextbox3
        CheckBox1.Checked = My.Settings.setchkbox1
        CheckBox2.Checked = My.Settings.setchkbox2
        CheckBox3.Checked = My.Settings.setchkbox3
        floater.BackColor = My.Settings.bgcol
        floater.Show()

        ' With the start-minimized option, Timer1_Tick then hides the minimized form so only the
        ' tray icon remains.
        If CheckBox1.Checked = True Then
            Me.WindowState = FormWindowState.Minimized
        End If

        If CheckBox2.Checked = True Then
            floater.TopMost = True
        ElseIf CheckBox2.Checked = False Then
            floater.TopMost = False
        End If

        ' List mode takes precedence; otherwise TextBox1 is classified exactly as in
        ' TextBox1_TextChanged.
        If CheckBox3.Checked = True Then
            Call domulti()
        Else

            If TextBox1.Text.Contains("http") Or TextBox1.Text.Contains("HTTP") Then
                WebBrowser1.Navigate(TextBox1.Text)

                ' Navigate returns before the page has loaded; Timer2 polls until ReadyState is
                ' Complete and only then copies the page text.
                Timer2.Start()

            ElseIf Not TextBox1.Text = "" And TextBox1.Text.Contains(":\") Then
                ' Any text containing ":\" is treated as an absolute local path; a failed read is
                ' swallowed and the earlier text stays shown.
                Try
                    Dim sText As String = _
                My.Computer.FileSystem.ReadAllText _
                (TextBox1.Text)
                    TextBox3.Text = sText
                    floater.Label1.Text = TextBox3.Text

                    ' Used wherever the label text changes: setHeight receives the label's height
                    ' negated, so a 300-pixel label gives -300.
                    floater.setHeight = floater.Label1.Height
                    floater.setHeight = floater.setHeight * -1

                Catch ex As Exception

                End Try

            ElseIf TextBox1.Text = "" Then
                ' An empty source keeps whatever TextBox3 already holds, such as text restored
                ' from settings or typed by the user.
                floater.Label1.Text = TextBox3.Text
                floater.setHeight = floater.Label1.Height
                floater.setHeight = floater.setHeight * -1

            Else
                ' Any other source, for example a relative name like notes.txt, is replaced by
                ' this prompt.
                TextBox3.Text = "Please load some content to scroll..."
                floater.Label1.Text = TextBox3.Text
                floater.setHeight = floater.Label1.Height
                floater.setHeight = floater.setHeight * -1

            End If
        End If
    End Sub

    Sub domulti()
        Try


            Dim file_path As String
            file_path = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "learnyfiles.txt"

            ' If the file is missing, this line throws and the outer Catch ends the call with
            ' nothing changed.
            Dim objReader As New System.IO.StreamReader(file_path)
            Dim y As String
            Dim line As Integer
            Dim co As Integer
            Using objReader
                ' ReadLine is called once more than there are lines, for the final Nothing. For 3
                ' lines, line ends at 4 and co is 3, so nextEntry wraps back to 0 when it reaches 3.
                line = 0
                Do
                    y = objReader.ReadLine

                    line = line + 1
                Loop While (Not y Is Nothing)

                ' The wrap test uses equality only. An empty file gives co = 0, so nextEntry
                ' resets to 0, and the second pass then calls Contains on Nothing; the exception
                ' is caught and nothing loads.
                co = line - 1

                If nextEntry = co Then
                    nextEntry = 0

                End If
            End Using

            ' The second pass reopens the file and stops at the line whose index equals nextEntry.
            Dim objReader2 As New System.IO.StreamReader(file_path)
            Dim l As String
            Dim c As Integer

            Using objReader2
                c = 0
                Do
                    l = objReader2.ReadLine
                    ' nextEntry advances even when the line is neither a web address nor a path, so
                    ' such a line still uses up its turn.
                    If c = nextEntry Then

                        If l.Contains("http") Or l.Contains("HTTP") Then

                            ' This assignment also raises TextBox1_TextChanged, which navigates
                            ' and starts Timer2 by itself. Timer3 is started here after that
                            ' handler has stopped it.
                            TextBox1.Text = l
                            WebBrowser1.Navigate(l)
                            Timer3.Start()

                        ElseIf Not l = "" And l.Contains(":\") Then

                            ' This assignment raises TextBox1_TextChanged, which stops Timer3 and
                            ' resets nextEntry; nextEntry is set from c below, so the list goes on.
                            TextBox1.Text = l


                            Dim sText As String = _
                            My.Computer.FileSystem.ReadAllText _
                            (l)
                            TextBox3.Text = sText
                            floater.Label1.Text = TextBox3.Text

                            floater.setHeight = floater.Label1.Height
                            floater.setHeight = floater.setHeight * -1

                        End If
                        ' Example with 3 lines and nextEntry 2: index 2, the third line, loads and
                        ' nextEntry becomes 3. On the next call the first pass sees co = 3 and
                        ' wraps to 0, so the first line loads.
                        nextEntry = c + 1


                        ' Leaving at the match means the remaining lines are never read.
                        Exit Do


                    End If
                    c = c + 1
                Loop While (Not l Is Nothing)
                objReader2.Close()
            End Using

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Unlike Timer2, this handler never stops its timer. While Timer3 runs, the floater text is
    ''' re-copied from the current page on every tick after loading completes, and only
    ''' TextBox1_TextChanged stops it.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then

            Dim sText As String = ""
            ' A body containing this phrase is treated as a failed load and replaced with a prompt
            ' instead of the page text.
            If WebBrowser1.Document.Body.InnerText.Contains("Navigation to the webpage was canceled") Then
                sText = "Navigation to the webpage was canceled" + vbCrLf + vbCrLf + "Please check if you have an internet connection to load the selected content or open a local file, or enter your own data to scroll below."
                TextBox3.Text = sText
                floater.Label1.Text = TextBox3.Text

                floater.setHeight = floater.Label1.Height
                floater.setHeight = floater.setHeight * -1

                Exit Sub
            End If
            sText = WebBrowser1.Document.Body.InnerText
            TextBox3.Text = sText
            floater.Label1.Text = TextBox3.Text

            floater.setHeight = floater.Label1.Height
            floater.setHeight = floater.setHeight * -1

        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            ' Stopping first means the page text is copied once per navigation.
            Timer2.Stop()


            Dim sText As String = ""
            If WebBrowser1.Document.Body.InnerText.Contains("Navigation to the webpage was canceled") Then
                sText = "Navigation to the webpage was canceled" + vbCrLf + vbCrLf + "Please check if you have an internet connection to load the selected content or open a local file, or enter your own data to scroll below."
                TextBox3.Text = sText
                floater.Label1.Text = TextBox3.Text

                floater.setHeight = floater.Label1.Height
                floater.setHeight = floater.setHeight * -1

                Exit Sub
            End If
            sText = WebBrowser1.Document.Body.InnerText
            TextBox3.Text = sText
            floater.Label1.Text = TextBox3.Text

            floater.setHeight = floater.Label1.Height
            floater.setHeight = floater.setHeight * -1

        End If



    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The window state is polled rather than handled in a resize event; the hidden form stays
        ' off screen until the tray icon is clicked.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
            Me.Visible = False
        End If

    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' Undoes the hiding done by Timer1_Tick and restores the normal window state.
        Me.Show()
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Every change to TextBox3, whether typed or assigned in code, is mirrored to the floater.
        ' The explicit copies elsewhere also cover assigning unchanged text, which raises no
        ' TextChanged.
        floater.Label1.Text = TextBox3.Text

        floater.setHeight = floater.Label1.Height
        floater.setHeight = floater.setHeight * -1

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        ' Empty text leaves the interval as it was.
        If Not TextBox2.Text = "" Then

            Try
                Dim x As Integer
                ' Uses an implicit String-to-Integer conversion: "120" sets 120, while non-numeric
                ' text such as "abc" throws and the Catch sets 50.
                x = TextBox2.Text
                floater.Timer1.Interval = x
            Catch ex As Exception
                floater.Timer1.Interval = 50
            End Try
        End If



    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Cancelling the dialog leaves everything unchanged.
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            ' This assignment raises TextBox1_TextChanged, which reads the chosen file too because
            ' its full path contains ":\".
            TextBox1.Text = OpenFileDialog1.FileName

            Dim sText As String = _
                My.Computer.FileSystem.ReadAllText _
                (TextBox1.Text)
            TextBox3.Text = sText
            floater.Label1.Text = TextBox3.Text

            floater.setHeight = floater.Label1.Height
            floater.setHeight = floater.setHeight * -1

        Catch ex As Exception
        End Try
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any new source, typed or set by domulti, restarts the list position and stops Timer3's
        ' repeated refreshing.
        nextEntry = 0
        Timer3.Stop()

        If TextBox1.Text.Contains("http") Or TextBox1.Text.Contains("HTTP") Then
            WebBrowser1.Navigate(TextBox1.Text)

            Timer2.Start()
        ElseIf Not TextBox1.Text = "" And TextBox1.Text.Contains(":\") Then
            Try
                Dim sText As String = _
                My.Computer.FileSystem.ReadAllText _
                (TextBox1.Text)
                TextBox3.Text = sText
                floater.Label1.Text = TextBox3.Text

                floater.setHeight = floater.Label1.Height
                floater.setHeight = floater.setHeight * -1

            Catch ex As Exception

            End Try

        ElseIf TextBox1.Text = "" Then
            floater.Label1.Text = TextBox3.Text
            floater.setHeight = floater.Label1.Height
            floater.setHeight = floater.setHeight * -1

        Else
            TextBox3.Text = "Please load some content to scroll..."
            floater.Label1.Text = TextBox3.Text
            floater.setHeight = floater.Label1.Height
            floater.setHeight = floater.setHeight * -1

        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Same rule as in Form1_Load, applied as soon as the box is toggled.
        If CheckBox2.Checked = True Then
            floater.TopMost = True
        ElseIf CheckBox2.Checked = False Then
            floater.TopMost = False
        End If

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            floater.BackColor = ColorDialog1.Color
            ' The colour is stored right away as well as when the form closes.
            My.Settings.bgcol = ColorDialog1.Color
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Multifiles.Show()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Turning list mode on or off restarts from the first line, but only turning it on loads
        ' an entry.
        nextEntry = 0

        If CheckBox3.Checked = True Then
            Call domulti()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MsgBox("Learnr makes learning easy by providing small amounts of scrolling information chunks to your desktop. You control the amount shown and intervals, the tool is customisable to suite your needs. It can be used for other means, not just learning but information broadcasting also. Connect to local or web resources easily. Enjoy it and hope you learny a lot! designed by Sam Taylor")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' Starts Internet Explorer with a fixed donation address; any failure to launch is
            ' ignored.
            System.Diagnostics.Process.Start("iexplore.exe", "https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUSINESS_ID&lc=GB&item_name=Developer&currency_code=GBP&bn=PP%2dDonationsBF%3abtn_donate_SM%2egif%3aNonHosted")
        Catch ex As Exception

        End Try
    End Sub
End Class
