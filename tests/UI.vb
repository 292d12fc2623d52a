Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

''' <summary>
''' Runs every test's steps on one thread, as the program runs its forms on one: the My.Forms
''' default instances belong to the thread that made them, and so do the forms' timers. Also
''' opens the options window as the start does, and writes files to read through the source box.
''' </summary>
Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job In work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(ByVal steps As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             steps()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Lets the forms' timers run until the condition holds, for 10 s at most.</summary>
    Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit = DateTime.Now.AddSeconds(10)
        Do Until condition()
            Assert.True(DateTime.Now < limit, "timed out")
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
    End Sub

    ReadOnly Property Forms As learnr.My.MyProject.MyForms
        Get
            Return learnr.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Opens a new options window on the settings that prepare leaves.</summary>
    Sub Start(Optional ByVal prepare As Action = Nothing)
        Forms.Form1 = Nothing
        Forms.floater = Nothing
        learnr.My.Settings.Reset()
        learnr.My.Settings.setchkbox1 = False
        If prepare IsNot Nothing Then prepare()
        Forms.Form1.Show()
    End Sub

    Function Scratch(ByVal name As String, ByVal text As String) As String
        Dim folder = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "C:")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, name), text)
        ' Read through a folder named like a drive, as the source box wants a ":\" in the path.
        Return folder + "\" + name
    End Function
End Module
