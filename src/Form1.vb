Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class Form1

    ' The purpose of this program is to shrink images for use
    ' on the internet or in emails. When shrinking images the
    ' pixel size, aspect ratio (shape) and byte size can be changed
    ' without affecting the image quality. If you change the pixel
    ' size with this program the program will also reduce the byte
    ' size. The image quality save setting is a secondary feature
    ' that can slightly reduce the byte size.

    Private strFilename1 As String
    Private intSizeX As Integer
    Private intSizeY As Integer
    Private intResizeX As Integer
    Private intResizeY As Integer

    Private myBitmap As Bitmap
    Private myImageCodecInfo As ImageCodecInfo
    Private myEncoder As Encoder
    Private myEncoderParameter As EncoderParameter
    Private myEncoderParameters As EncoderParameters

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' Clear the results of any earlier save.
        lblSaveFilename.Text = ""
        lblNewSize.Text = ""
        lblNewBytes.Text = ""

        With OpenFileDialog1
            .Title = "Select Picture"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
            .FileName = ""
            .Filter = "jpg files (*.jpg)|*.jpg|png files (*.png)|*.png|bmp files (*.bmp)|*.bmp|All files (*.*)|*.*"
            .ShowDialog()
        End With
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        strFilename1 = OpenFileDialog1.FileName
        lblFilename1.Text = strFilename1

        ' Setting ImageLocation loads the picture asynchronously. The sizes are read in
        ' LoadCompleted, not here.
        PictureBox1.ImageLocation = strFilename1
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        ' Make everything visible
        NumericUpDown1.Visible = True
        NumericUpDown2.Visible = True
        lblSize.Visible = True
        lblResize.Visible = True
        lblShrinkBy.Visible = True
        lblPercent.Visible = True
        lblQuality.Visible = True
        lblQualityPercent.Visible = True
        txtSizeX.Visible = True
        txtSizeY.Visible = True
        btnSaveFile.Visible = True
        ToolTip1.SetToolTip(NumericUpDown2, "JPG Quality")
    End Sub

    Private Sub PictureBox1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox1.LoadCompleted
        ' Calculate information and display
        If PictureBox1.Image.Width > PictureBox1.Image.Height Then
            ' A landscape image gets a wide box and anything else, squares included, gets a tall
            ' one. This keeps StretchImage from distorting the preview much.
            PictureBox1.Width = 343
            PictureBox1.Height = 257
        Else
            PictureBox1.Width = 257
            PictureBox1.Height = 343
        End If

        ' Set labels lower if needed for the larger height
        lblSize.Top = PictureBox1.Top + PictureBox1.Height + 20

        ' These are the bitmap's pixel sizes, not the preview box's size.
        intSizeX = PictureBox1.Image.Width
        intSizeY = PictureBox1.Image.Height

        ' Display label about original size
        lblSize.Text = "Size: " & intSizeX.ToString & " X " & intSizeY.ToString
        lblSize.Text &= "      " & Format(My.Computer.FileSystem.GetFileInfo(strFilename1).Length, "###,###,###,###") & " bytes"

        ' Put the calculation of the shrink factor in variables
        ' This is an easy way to control how large the picture will be
        intResizeX = CInt(intSizeX * (NumericUpDown1.Value / 100))
        ' The product is the number of pixels removed, so subtracting it gives the pixels kept.
        ' For 1000 px at 50%, 500 are removed and 500 kept. CInt rounds halves to even, so 333 at
        ' 50% removes 166 and keeps 167. A 1 px side at 99% keeps 0, which the save step refuses.
        intResizeX = intSizeX - intResizeX
        intResizeY = CInt(intSizeY * (NumericUpDown1.Value / 100))
        intResizeY = intSizeY - intResizeY

        ' Display new size
        lblResize.Text = "Size: " & intResizeX.ToString & " X " & intResizeY.ToString

        ' Put numbers into text boxes
        txtSizeX.Text = intResizeX.ToString
        txtSizeY.Text = intResizeY.ToString

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Put the calculation of the shrink factor in variables
        ' This is an easy way to control how large the picture will be
        intResizeX = CInt(intSizeX * (NumericUpDown1.Value / 100))
        ' This repeats the LoadCompleted calculation and must stay in step with it. Before any
        ' image loads, intSizeX and intSizeY are 0, so both results are 0.
        intResizeX = intSizeX - intResizeX
        intResizeY = CInt(intSizeY * (NumericUpDown1.Value / 100))
        intResizeY = intSizeY - intResizeY

        ' Display new size
        lblResize.Text = "Size: " & intResizeX.ToString & " X " & intResizeY.ToString

        ' Put numbers into text boxes
        txtSizeX.Text = intResizeX.ToString
        txtSizeY.Text = intResizeY.ToString
    End Sub

    Private Sub btnSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFile.Click
        ' Allow the user to save a new picture based on the resized picture
        With SaveFileDialog1
            .Title = "Save Picture"
            .InitialDirectory = My.Computer.FileSystem.GetFileInfo(strFilename1).DirectoryName
            .FileName = My.Computer.FileSystem.GetFileInfo(strFilename1).Name
            ' Upper-casing makes the extension test case-insensitive. With no match, Filter keeps
            ' whatever the last save set.
            Dim x As String = strFilename1.ToUpper
            ' Set the save as file format the same as open
            If x.EndsWith("JPG") Then
                .Filter = "jpg files (*.jpg)|*.jpg|All files (*.*)|*.*"
            End If

            If x.EndsWith("PNG") Then
                .Filter = "png files (*.png)|*.png|All files (*.*)|*.*"
            End If

            If x.EndsWith("BMP") Then
                .Filter = "bmp files (*.bmp)|*.bmp|All files (*.*)|*.*"
            End If

            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The result is stretched to exactly intX by intY, so edited text boxes can change the aspect
    ''' ratio.
    ''' </summary>
    Public Shared Function ResizeImage(InputImage As Image, intX As Integer, intY As Integer) As Image
        Return New Bitmap(InputImage, New Size(intX, intY))
    End Function

    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' If a valid size was entered the file will be saved
        If Val(txtSizeX.Text) > 0 And Val(txtSizeY.Text) > 0 Then
            ' Val reads only a leading number, so non-numeric text gives 0 and fails the check
            ' above. A decimal such as 12.7 becomes 13 through CInt.
            Dim oldImage As Image = PictureBox2.Image
            PictureBox2.Image = PictureBox1.Image
            ' Create the resized image
            PictureBox2.Image = ResizeImage(PictureBox2.Image, CInt(Val(txtSizeX.Text)), CInt(Val(txtSizeY.Text)))
            ' Release the resized image of an earlier save, but never the preview's own picture.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            ' If you try to save a jpg at a lower quality you need to use special code
            If SaveFileDialog1.FileName.ToUpper.EndsWith(".JPG") Then
                ' Only a ".JPG" name goes through the quality encoder. Every other name uses the
                ' plain Save.
                SpecialJpgSave()
            Else
                ' The resized image has no file format of its own, so the format is that of the
                ' encoder that lists the name's extension. A name that none lists is saved as PNG.
                Dim myFormat As ImageFormat = ImageFormat.Png
                Dim strExtension As String = "*" & IO.Path.GetExtension(SaveFileDialog1.FileName).ToUpper
                For Each myCodec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
                    If Array.IndexOf(myCodec.FilenameExtension.Split(";"c), strExtension) >= 0 Then myFormat = New ImageFormat(myCodec.FormatID)
                Next
                Me.PictureBox2.Image.Save(SaveFileDialog1.FileName, myFormat)
            End If
            ' The report waits one tick of TimerSave (1000 ms) and runs after this dialog has
            ' closed.
            TimerSave.Enabled = True  ' Tell the user when the file is done being saved
        Else
            MsgBox("Invalid size in textbox!", vbCritical, "Save File")
        End If
    End Sub

    Private Sub TimerSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSave.Tick
        ' The timer is turned off first so the message shows only once per save.
        TimerSave.Enabled = False
        MsgBox("Picture has been saved.", vbInformation, "Save File")
        ' This reads SaveFileDialog1.FileName, so the dialog must still hold the saved path.
        lblSaveFilename.Text = My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Name
        ToolTip1.SetToolTip(lblSaveFilename, SaveFileDialog1.FileName)
        lblNewSize.Text = "New Size: " & txtSizeX.Text & " X " & txtSizeY.Text
        lblNewBytes.Text = Format(My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Length, "###,###,###,###") & " bytes"
        lblSaveFilename.Visible = True
        lblNewSize.Visible = True
        lblNewBytes.Visible = True
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SpecialJpgSave()
        ' If you need to do a lower quality jpg save
        myBitmap = CType(PictureBox2.Image, Bitmap)
        ' This is Nothing if no JPEG encoder is installed.
        myImageCodecInfo = GetEncoderInfo(ImageFormat.Jpeg)
        myEncoder = Imaging.Encoder.Quality
        myEncoderParameters = New EncoderParameters(1)

        'Save the bitmap as a JPG file
        myEncoderParameter = New EncoderParameter(myEncoder, CLng(NumericUpDown2.Value))
        ' Quality is passed as a Long from NumericUpDown2, which allows 25 to 100.
        myEncoderParameters.Param(0) = myEncoderParameter
        myBitmap.Save(SaveFileDialog1.FileName, myImageCodecInfo, myEncoderParameters)
    End Sub

    ''' <summary>
    ''' The encoder is matched by format Guid, and Nothing is returned when none matches.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal format As ImageFormat) As ImageCodecInfo
        Dim j As Integer
        Dim encoders() As ImageCodecInfo
        encoders = ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length - 1
            If encoders(j).FormatID = format.Guid Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

End Class
