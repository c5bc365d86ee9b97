' A Windows form that lets the user pick a bitmap, run it through a COM OCR engine and show or
' save the recognized text. OCR_Load sets fixed paths for the engine's network file and result
' file. LoadImage records the image path and sets isImage, which OCRit and Save both require. The
' engine is told where to write its output, and the form then reads that file back into the
' TextBox.
Imports System.IO

Public Class OCR
    Inherits System.Windows.Forms.Form

    Private imagefile As String
    Private isImage As Boolean
    Private neuralNet As String
    Private textFile As String

    <STAThread()> Public Shared Sub Main()
        Application.Run(New OCR)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LoadImage_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles LoadImage.Click
        Dim LoadImageDlg As OpenFileDialog

        LoadImageDlg = New OpenFileDialog()
        LoadImageDlg.Filter = "Bitmap files (*.bmp)|*.bmp|All files (*.*)|*.*"
        LoadImageDlg.FilterIndex = 0
        If LoadImageDlg.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        imagefile = LoadImageDlg.FileName
        Dim previousImage As Image = ImageOCR.Image
        ImageOCR.Image = Image.FromFile(LoadImageDlg.FileName)
        ' The old image is disposed only after the new one is assigned, so the PictureBox never
        ' shows a disposed image.
        If Not (previousImage Is Nothing) Then previousImage.Dispose()
        isImage = True
    End Sub

    Private Sub OCRit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles OCRit.Click

        Dim engine As Object
        Dim outputFile As StreamReader


        If (isImage = True) Then
            ' CreateObject binds late through the ProgID, so the property and method names below
            ' are checked only at run time.
            engine = CreateObject("OCREngine.OCR.1")
            engine.Engine = neuralNet
            engine.Filename = imagefile
            engine.TextFilename = textFile
            engine.OCR()
            ' The displayed text comes from textFile after OCR() returns, so the engine's output
            ' must already be in that file.
            outputFile = New StreamReader(textFile)
            TextBox.Text = outputFile.ReadToEnd()
            outputFile.Close()
        Else : MsgBox("Must Load Image")
        End If

    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Save.Click
        Dim writer As StreamWriter
        Dim OCRresult As String
        Dim savetextdlg As SaveFileDialog

        ' This checks only that an image was loaded, not that OCR ran, so an empty TextBox can be
        ' saved.
        If (isImage = True) Then
            OCRresult = TextBox.Text

            savetextdlg = New SaveFileDialog()

            savetextdlg.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
            savetextdlg.FilterIndex = 0

            If savetextdlg.ShowDialog() <> DialogResult.OK Then
                Return
            End If

            writer = New StreamWriter(savetextdlg.OpenFile)
            writer.Write(OCRresult)
            writer.Close()
        Else : MsgBox("Must Load Image")
        End If


    End Sub

    Private Sub OCR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        isImage = False
        ' These fixed paths are passed to the engine on every run.
        neuralNet = "C:\OCR\ocr.net"
        textFile = "C:\OCR\result.txt"

    End Sub

End Class
