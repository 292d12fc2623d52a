Public Class floater
    ''' <summary>
    ''' Label1's height negated, set by Form1 whenever the text changes. Once Label1's top has
    ''' passed it, the text has scrolled off the top.
    ''' </summary>
    Public setHeight As Integer

    Private Sub floater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = My.Settings.fltleft
        Me.Top = My.Settings.flttop
    End Sub

    Private Sub Label1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        ' The label takes the height of its text, wrapped at its width, before Form1 reads it.
        Label1.Height = Label1.GetPreferredSize(New System.Drawing.Size(Label1.Width, 0)).Height
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Top = Label1.Top - 1

        If Label1.Top < setHeight Then
            ' One pass is over: start again just below the bottom edge, with the next list entry
            ' when the multi files list is in use.
            Label1.Top = Me.ClientSize.Height
            If Form1.CheckBox3.Checked = True Then
                Call Form1.domulti()
            End If
        End If
    End Sub
End Class
