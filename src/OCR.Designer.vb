Partial Class OCR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents Save As System.Windows.Forms.Button
    Friend WithEvents LoadImage As System.Windows.Forms.Button
    Friend WithEvents OCRit As System.Windows.Forms.Button
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ImageOCR As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ImageOCR = New System.Windows.Forms.PictureBox
        Me.Save = New System.Windows.Forms.Button
        Me.LoadImage = New System.Windows.Forms.Button
        Me.OCRit = New System.Windows.Forms.Button
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ImageOCR
        '
        Me.ImageOCR.Location = New System.Drawing.Point(8, 32)
        Me.ImageOCR.Name = "ImageOCR"
        Me.ImageOCR.Size = New System.Drawing.Size(560, 592)
        Me.ImageOCR.TabIndex = 2
        Me.ImageOCR.TabStop = False
        '
        'Save
        '
        Me.Save.Location = New System.Drawing.Point(768, 664)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(192, 72)
        Me.Save.TabIndex = 4
        Me.Save.Text = "Save Text"
        '
        'LoadImage
        '
        Me.LoadImage.Location = New System.Drawing.Point(56, 648)
        Me.LoadImage.Name = "LoadImage"
        Me.LoadImage.Size = New System.Drawing.Size(192, 72)
        Me.LoadImage.TabIndex = 6
        Me.LoadImage.Text = "Load Image"
        '
        'OCRit
        '
        Me.OCRit.Location = New System.Drawing.Point(432, 656)
        Me.OCRit.Name = "OCRit"
        Me.OCRit.Size = New System.Drawing.Size(192, 72)
        Me.OCRit.TabIndex = 7
        Me.OCRit.Text = "OCR"
        '
        'TextBox
        '
        Me.TextBox.AcceptsReturn = True
        Me.TextBox.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = New System.Drawing.Point(584, 40)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox.Size = New System.Drawing.Size(408, 584)
        Me.TextBox.TabIndex = 8
        Me.TextBox.Text = ""
        Me.TextBox.WordWrap = False
        '
        'OCR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 757)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.OCRit)
        Me.Controls.Add(Me.LoadImage)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.ImageOCR)
        Me.Name = "OCR"
        Me.Text = "OCR JalvaVel"
        Me.ResumeLayout(False)

    End Sub

End Class
