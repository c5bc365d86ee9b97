''' <summary>
''' Tests drive the OCRProgram.OCR window by clicking its buttons, as a user would. Each click that
''' opens a dialog is handled by Answer, which fills in and accepts that dialog. Bitmap supplies
''' generated image files for the Load Image dialog to open.
''' </summary>
Public Class OCRTests
    ' Clicks the button and answers the dialog that the click opens as typing and Enter would;
    ' returns that dialog.
    Private Shared Function Answer(button As Button, typed As String) As Form
        Dim dialog As Form = Nothing
        ' The timer ticks while PerformClick is blocked in the dialog's modal loop, and takes the
        ' most recently opened form as that dialog.
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   dialog = Application.OpenForms(Application.OpenForms.Count - 1)
                                   ' Nothing means only accept, which suits message boxes that
                                   ' have no input.
                                   If typed IsNot Nothing Then dialog.ActiveControl.Text = typed
                                   dialog.AcceptButton.PerformClick()
                               End Sub
        timer.Start()
        ' This returns only after the tick has closed the dialog, so dialog is set by then.
        button.PerformClick()
        Return dialog
    End Function

    Private Shared Function Bitmap(words As String) As String
        ' Appending .bmp to the newly created temporary file's name gives a fresh path for the
        ' image.
        Dim bitmapFile As String = Path.GetTempFileName() & ".bmp"
        Using picture As New Bitmap(600, 120), drawing As Graphics = Graphics.FromImage(picture)
            drawing.Clear(Color.White)
            drawing.DrawString(words, New Font(FontFamily.GenericSansSerif, 32), Brushes.Black, 10, 30)
            picture.Save(bitmapFile, Imaging.ImageFormat.Bmp)
        End Using
        Return bitmapFile
    End Function

    <Fact> Public Sub LoadImageShowsItAndSaveTextWritesTheTextBox()
        Dim window As New OCRProgram.OCR
        window.Show()
        Answer(window.LoadImage, Bitmap("LOAD"))
        Assert.Equal(New Size(600, 120), window.ImageOCR.Image.Size)
        ' Loading another image releases the one shown before.
        Dim first As Image = window.ImageOCR.Image
        Answer(window.LoadImage, Bitmap("AGAIN"))
        ' A disposed image throws ArgumentException when its size is read.
        Assert.Throws(Of ArgumentException)(Function() first.Width)
        window.TextBox.Text = "typed text"
        Dim saved As String = Path.GetTempFileName() & ".txt"
        Answer(window.Save, saved)
        Assert.Equal("typed text", File.ReadAllText(saved))
    End Sub

    <Fact> Public Sub OCRShowsTheWordsOfTheLoadedImage()
        Dim window As New OCRProgram.OCR
        window.Show()
        Answer(window.LoadImage, Bitmap("QUICK BROWN FOX"))
        window.OCRit.PerformClick()
        ' Trim ignores whitespace around the recognized text.
        Assert.Equal("QUICK BROWN FOX", window.TextBox.Text.Trim())
    End Sub

    <Fact> Public Sub OCRAndSaveTextWithoutImageSayMustLoadImage()
        Dim window As New OCRProgram.OCR
        window.Show()
        For Each button As Button In {window.OCRit, window.Save}
            Dim message As Form = Answer(button, Nothing)
            ' Reads the message box's text through its non-public msgbox_text field.
            Assert.Equal("Must Load Image", message.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(message))
        Next
    End Sub
End Class
