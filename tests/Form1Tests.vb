''' <summary>
''' Tests drive Form1 through the Drive helpers the way a user would: they open a generated picture,
''' type sizes, pick files in its dialogs and answer the message boxes it shows. xUnit builds a new
''' instance for each test, so every test gets its own random temp folder, and Dispose deletes that
''' folder afterwards. The first group of tests checks what a user sees, and the second checks the
''' sizing, naming and rounding rules behind it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The folder is created as the instance is built, and its random name keeps files from
    ''' different tests apart.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes every picture a test saved. A Bitmap opened on a file
        ' locks that file until it is disposed, so the tests read files inside Using blocks.
        Directory.Delete(folder, True)
    End Sub

    Private Function InFolder(ByVal name As String) As String
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>
    ''' A 200 by 100 picture is landscape, and its default suggestion is 100 by 50.
    ''' </summary>
    Private Function OpenWidePicture() As Form1
        Return OpenPicture(DrawPicture(InFolder("wide.png"), 200, 100))
    End Function

    ''' <summary>
    ''' Only the size is returned, so the Bitmap and its lock on the file are released before the
    ''' caller continues.
    ''' </summary>
    Private Shared Function SizeOf(ByVal file As String) As Size
        Using picture As New Bitmap(file)
            Return picture.Size
        End Using
    End Function

    ''' <summary>
    ''' Icon has no value equality, so two icons are compared by the bytes they save.
    ''' </summary>
    Private Shared Function IconBytes(ByVal icon As Icon) As Byte()
        Using stream As New MemoryStream()
            icon.Save(stream)
            Return stream.ToArray()
        End Using
    End Function

    ' What a user does

    <Fact>
    Public Sub Start_RunsForm1AsTheMainFormWithItsIcon()
        ' Main runs the message loop until the main form closes. The timer fires inside that loop,
        ' records the form and closes it, which lets Main return.
        Dim shown As Form = Nothing
        Dim icon As Byte() = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       ' Main has just shown its main form, so that form is the
                                       ' first open form.
                                       shown = Application.OpenForms(0)
                                       icon = IconBytes(shown.Icon)
                                       shown.Close()
                                   End Sub
            timer.Start()
            Global.PicResize.My.MyApplication.Main({})
        End Using
        Assert.IsType(Of Form1)(shown)
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        ' The shown icon must match the one stored in Form1's resources under "$this.Icon".
        Assert.Equal(IconBytes(CType(resources.GetObject("$this.Icon"), Icon)), icon)
    End Sub

    <Fact>
    Public Sub SelectFile_ShowsThePictureItsSizesAndTheSuggestedSize()
        Dim picture As String = DrawPicture(InFolder("wide.png"), 200, 100)
        Using form As New Form1()
            form.Show()
            ' The button opens the file dialog modally. AnswerModal closes it, and a non-null
            ' result shows that a dialog opened.
            Assert.NotNull(AnswerModal(Sub() form.btnSelectFile.PerformClick()))
            Assert.Equal("Select Picture", form.OpenFileDialog1.Title)
            OpenPicture(picture, form)
            Assert.Equal(picture, form.lblFilename1.Text)
            Assert.Equal(New Size(200, 100), form.PictureBox1.Image.Size)
            ' The "#,#" format groups thousands, so 12345 bytes reads "12,345 bytes".
            Assert.Equal("Size: 200 X 100      " & New FileInfo(picture).Length.ToString("#,#") & " bytes", form.lblSize.Text)
            Assert.Equal("Size: 100 X 50", form.lblResize.Text)
            Assert.Equal({"100", "50"}, {form.txtSizeX.Text, form.txtSizeY.Text})
            Assert.All(New Control() {form.NumericUpDown1, form.NumericUpDown2, form.lblSize, form.lblResize, form.txtSizeX, form.txtSizeY, form.btnSaveFile},
                       Sub(shown) Assert.True(shown.Visible, shown.Name))
        End Using
    End Sub

    <Fact>
    Public Sub ShrinkBy_RecomputesTheNewSize()
        Using form As Form1 = OpenWidePicture()
            ' Removing 25 percent of 200 by 100 leaves 150 by 75.
            form.NumericUpDown1.Value = 25
            Assert.Equal("Size: 150 X 75", form.lblResize.Text)
            Assert.Equal({"150", "75"}, {form.txtSizeX.Text, form.txtSizeY.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SaveFile_WritesThePictureAtTheBoxSizes_ThenReportsIt()
        Dim saved As String = InFolder("small.bmp")
        Using form As Form1 = OpenWidePicture()
            form.txtSizeX.Text = "60"
            form.txtSizeY.Text = "45"
            ' Accepting the save dialog saves at once, and the .bmp extension selects the BMP
            ' format.
            PickFile(form.SaveFileDialog1, saved)
            Using picture As New Bitmap(saved)
                Assert.Equal(New Size(60, 45), picture.Size)
                Assert.Equal(ImageFormat.Bmp.Guid, picture.RawFormat.Guid)
            End Using

            ' The save report waits for TimerSave. The test raises its Tick directly instead of
            ' waiting for the interval.
            Assert.True(form.TimerSave.Enabled)
            Dim box As Form = AnswerModal(Sub() Raise(form.TimerSave, "OnTick", EventArgs.Empty))
            Assert.Equal("Picture has been saved.", MessageOf(box))
            Assert.Equal("small.bmp", form.lblSaveFilename.Text)
            Assert.Equal("New Size: 60 X 45", form.lblNewSize.Text)
            Assert.Equal(New FileInfo(saved).Length.ToString("#,#") & " bytes", form.lblNewBytes.Text)
            Assert.True(form.lblSaveFilename.Visible AndAlso form.lblNewSize.Visible AndAlso form.lblNewBytes.Visible)
        End Using
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("abc")>
    <InlineData("0")>
    Public Sub SaveFile_RefusesABadSize(ByVal size As String)
        Dim saved As String = InFolder("small.png")
        Using form As Form1 = OpenWidePicture()
            form.txtSizeY.Text = size
            ' The bad size is caught inside FileOk, and AnswerModal closes the message box that
            ' appears.
            Dim box As Form = AnswerModal(Sub() PickFile(form.SaveFileDialog1, saved))
            Assert.Equal("Invalid size in textbox!", MessageOf(box))
            ' A refused size writes no file and leaves the report timer stopped.
            Assert.False(File.Exists(saved))
            Assert.False(form.TimerSave.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SaveFile_WritesAJpgAtTheQualityPercent()
        Using form As Form1 = OpenWidePicture()
            ' The same picture is saved twice. Its random pixels compress poorly, so the quality
            ' setting clearly changes the file size.
            form.NumericUpDown2.Value = 25
            PickFile(form.SaveFileDialog1, InFolder("low.jpg"))
            form.NumericUpDown2.Value = 100
            PickFile(form.SaveFileDialog1, InFolder("high.jpg"))
        End Using
        Using low As New Bitmap(InFolder("low.jpg"))
            Assert.Equal(ImageFormat.Jpeg.Guid, low.RawFormat.Guid)
        End Using
        Assert.True(New FileInfo(InFolder("low.jpg")).Length < New FileInfo(InFolder("high.jpg")).Length)
    End Sub

    <Fact>
    Public Sub HelpAbout_ShowsTheAboutBoxUntilOK()
        Using form As New Form1()
            form.Show()
            ' The about box is opened twice, which shows it can be shown again after OK.
            For Each time As Integer In {1, 2}
                Dim box As Form = AnswerModal(Sub() form.AboutToolStripMenuItem.PerformClick(),
                                              Sub(about) CType(about, AboutBox1).btnOK.PerformClick())
                Dim shown As AboutBox1 = Assert.IsType(Of AboutBox1)(box)
                Assert.False(shown.Visible)
                ' Load must have replaced the label text "Product Name".
                Assert.NotEqual("Product Name", shown.lblProductName.Text)
                Assert.Matches("^Version \d+\.\d+", shown.lblVersion.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FileExit_ClosesTheWindow()
        ' There is no Using here, because Exit already disposes the form.
        Dim form As New Form1()
        form.Show()
        form.ExitToolStripMenuItem.PerformClick()
        ' Closing a form shown with Show disposes it.
        Assert.True(form.IsDisposed)
    End Sub

    ' The rules behind it

    <Theory>
    <InlineData(300, 200, 343, 257)>
    <InlineData(200, 300, 257, 343)>
    <InlineData(200, 200, 257, 343)>
    Public Sub SelectFile_GivesALandscapePictureTheWideBoxAndOthersTheTallOne(ByVal width As Integer, ByVal height As Integer, ByVal boxWidth As Integer, ByVal boxHeight As Integer)
        ' Only a picture wider than it is tall gets the wide 343 by 257 box, so a square picture
        ' gets the tall one.
        Using form As Form1 = OpenPicture(DrawPicture(InFolder("picture.png"), width, height))
            Assert.Equal(New Size(boxWidth, boxHeight), form.PictureBox1.Size)
            ' The size label follows the box 20 pixels below its bottom edge, whichever box was
            ' chosen.
            Assert.Equal(form.PictureBox1.Bottom + 20, form.lblSize.Top)
        End Using
    End Sub

    <Fact>
    Public Sub ShrinkBy_KeepsWhatIsLeftAfterRoundingTheRemovedPixels()
        Using form As Form1 = OpenPicture(DrawPicture(InFolder("line.png"), 333, 1))
            ' 333 px at 50% removes 166 (halves round to even) and keeps 167.
            Assert.Equal({"167", "1"}, {form.txtSizeX.Text, form.txtSizeY.Text})
            ' 1 px at 99% keeps 0, a size that the save refuses.
            form.NumericUpDown1.Value = 99
            ' At 99 percent, 333 loses Round(329.67) = 330 and keeps 3.
            Assert.Equal({"3", "0"}, {form.txtSizeX.Text, form.txtSizeY.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SaveFile_OffersTheFilterOfThePicturesExtension()
        ' The extension match ignores case, as a.JPG and b.Png show. A gif falls back to the bmp
        ' filter.
        Dim filters = {({"a.JPG", "jpg files (*.jpg)|*.jpg|All files (*.*)|*.*"}),
                       ({"b.Png", "png files (*.png)|*.png|All files (*.*)|*.*"}),
                       ({"c.bmp", "bmp files (*.bmp)|*.bmp|All files (*.*)|*.*"}),
                       ({"d.gif", "bmp files (*.bmp)|*.bmp|All files (*.*)|*.*"})}
        Using form As New Form1()
            form.Show()
            For Each nameAndFilter As String() In filters
                OpenPicture(DrawPicture(InFolder(nameAndFilter(0)), 20, 10), form)
                ' Closing the save dialog writes nothing, but its Filter and FileName stay set for
                ' the checks below.
                AnswerModal(Sub() form.btnSaveFile.PerformClick())
                Assert.Equal(nameAndFilter(1), form.SaveFileDialog1.Filter)
                ' The suggested save name is the opened picture's file name.
                Assert.Equal(nameAndFilter(0), Path.GetFileName(form.SaveFileDialog1.FileName))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveFile_RoundsADecimalSize()
        Dim saved As String = InFolder("small.png")
        Using form As Form1 = OpenWidePicture()
            form.txtSizeX.Text = "12.7"
            PickFile(form.SaveFileDialog1, saved)
        End Using
        ' A width of 12.7 is rounded to 13 rather than cut to 12.
        Assert.Equal(13, SizeOf(saved).Width)
    End Sub

End Class
