' Stands in for the COM OCR engine "OCREngine.OCR.1", which can't be had here: OCR() hands the
' image at Filename to Debian's tesseract-ocr and writes the text that it prints to TextFilename.
' Engine, the engine's network file, is kept as given: tesseract uses its own trained network.
<Runtime.InteropServices.ProgId("OCREngine.OCR.1")> Public Class OCR
    Public Engine As String
    Public Filename As String
    Public TextFilename As String

    Public Sub OCR()
        Dim tesseract As Process = Process.Start(New ProcessStartInfo("tesseract", """" & Filename & """ stdout") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        IO.File.WriteAllText(TextFilename, tesseract.StandardOutput.ReadToEnd())
        tesseract.WaitForExit()
    End Sub
End Class
