''' <summary>
''' Drives Form1 as a user would, through the events that its Handles clauses listen to, and
''' answers the modal windows that it opens.
''' </summary>
Module Drive

    ''' <summary>
    ''' Saves a width by height picture of seeded random pixels, so that JPG quality matters.
    ''' </summary>
    Function DrawPicture(ByVal path As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim random As New Random(width * height)
        Using picture As New Bitmap(width, height)
            For x As Integer = 0 To width - 1
                For y As Integer = 0 To height - 1
                    picture.SetPixel(x, y, Color.FromArgb(random.Next(256), random.Next(256), random.Next(256)))
                Next
            Next
            picture.Save(path, ImageFormat.Png)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Calls a protected On... method, which raises the event of that name.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Picks fileName in the dialog and presses its OK button.
    ''' </summary>
    Sub PickFile(ByVal dialog As FileDialog, ByVal fileName As String)
        dialog.FileName = fileName
        Raise(dialog, "OnFileOk", New System.ComponentModel.CancelEventArgs())
    End Sub

    ''' <summary>
    ''' Picks the picture in the Select File dialog of form (a new Form1 when none is given) and
    ''' waits until PictureBox1 has loaded it.
    ''' </summary>
    Function OpenPicture(ByVal path As String, Optional ByVal form As Form1 = Nothing) As Form1
        If form Is Nothing Then
            form = New Form1()
            form.Show()
        End If
        Dim loaded As Boolean = False
        AddHandler form.PictureBox1.LoadCompleted, Sub() loaded = True
        PickFile(form.OpenFileDialog1, path)
        Dim giveUp As Date = Now.AddSeconds(10)
        While Not loaded AndAlso Now < giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(loaded, "The picture did not load")
        Return form
    End Function

    ''' <summary>
    ''' Runs action and answers the first modal window that it opens, by closing it unless answer
    ''' is given. Returns that window, or Nothing when none opened.
    ''' </summary>
    Function AnswerModal(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As Form
        Dim modal As Form = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       modal = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                       If modal Is Nothing Then Return
                                       timer.Stop()
                                       If answer Is Nothing Then modal.Close() Else answer(modal)
                                   End Sub
            timer.Start()
            action()
        End Using
        Return modal
    End Function

    ''' <summary>
    ''' The message of a message box that AnswerModal returned (Mono's MessageBoxForm keeps it in
    ''' the field msgbox_text).
    ''' </summary>
    Function MessageOf(ByVal box As Form) As String
        Assert.NotNull(box)
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

End Module
