Partial Public Class Form1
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents data1 As System.Windows.Forms.TextBox
    Friend WithEvents barcode1 As System.Windows.Forms.TextBox
    Friend WithEvents properties_button As System.Windows.Forms.Button
    Friend WithEvents status1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents copy_button As System.Windows.Forms.Button
    Friend WithEvents print_button As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fontsizes As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.data1 = New System.Windows.Forms.TextBox
        Me.barcode1 = New System.Windows.Forms.TextBox
        Me.properties_button = New System.Windows.Forms.Button
        Me.status1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.copy_button = New System.Windows.Forms.Button
        Me.print_button = New System.Windows.Forms.Button
        Me.fontsizes = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Dmfnet1 = New dmfnet.dmfnet(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.textout = New System.Windows.Forms.TextBox
        Me.ButtonEncode = New System.Windows.Forms.Button
        Me.ButtonDecoder = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data"
        '
        'data1
        '
        Me.data1.AcceptsReturn = True
        Me.data1.AcceptsTab = True
        Me.data1.Location = New System.Drawing.Point(8, 24)
        Me.data1.Multiline = True
        Me.data1.Name = "data1"
        Me.data1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.data1.Size = New System.Drawing.Size(440, 56)
        Me.data1.TabIndex = 1
        Me.data1.Text = "DataMatrix Barcode Font Kit"
        '
        'barcode1
        '
        Me.barcode1.Font = New System.Drawing.Font("AZTW", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barcode1.Location = New System.Drawing.Point(8, 104)
        Me.barcode1.Multiline = True
        Me.barcode1.Name = "barcode1"
        Me.barcode1.Size = New System.Drawing.Size(376, 208)
        Me.barcode1.TabIndex = 2
        Me.barcode1.Text = ""
        Me.barcode1.WordWrap = False
        '
        'properties_button
        '
        Me.properties_button.Location = New System.Drawing.Point(440, 192)
        Me.properties_button.Name = "properties_button"
        Me.properties_button.Size = New System.Drawing.Size(88, 24)
        Me.properties_button.TabIndex = 3
        Me.properties_button.Text = "Properties"
        '
        'status1
        '
        Me.status1.Location = New System.Drawing.Point(72, 416)
        Me.status1.Name = "status1"
        Me.status1.Size = New System.Drawing.Size(344, 20)
        Me.status1.TabIndex = 4
        Me.status1.Text = "Ready"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 416)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Status"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'copy_button
        '
        Me.copy_button.Location = New System.Drawing.Point(440, 240)
        Me.copy_button.Name = "copy_button"
        Me.copy_button.Size = New System.Drawing.Size(88, 24)
        Me.copy_button.TabIndex = 6
        Me.copy_button.Text = "Copy"
        '
        'print_button
        '
        Me.print_button.Location = New System.Drawing.Point(440, 280)
        Me.print_button.Name = "print_button"
        Me.print_button.Size = New System.Drawing.Size(88, 24)
        Me.print_button.TabIndex = 7
        Me.print_button.Text = "Print"
        '
        'fontsizes
        '
        Me.fontsizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fontsizes.Location = New System.Drawing.Point(440, 136)
        Me.fontsizes.Name = "fontsizes"
        Me.fontsizes.Size = New System.Drawing.Size(88, 21)
        Me.fontsizes.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(432, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Font height"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dmfnet1
        '
        Me.Dmfnet1.ByteNumber = 0
        Me.Dmfnet1.Caption = "dBarcode Datamatrix"
        Me.Dmfnet1.CodeType = dmfnet.dmfnet.bCode.dmfnetAuto
        Me.Dmfnet1.ErrorCode = 0
        Me.Dmfnet1.SecurityLevel = 0
        Me.Dmfnet1.StartMode = 0
        Me.Dmfnet1.Status = ""
        Me.Dmfnet1.String2 = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Barcode"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 328)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Decoded data"
        '
        'textout
        '
        Me.textout.Location = New System.Drawing.Point(8, 352)
        Me.textout.Multiline = True
        Me.textout.Name = "textout"
        Me.textout.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textout.Size = New System.Drawing.Size(440, 56)
        Me.textout.TabIndex = 12
        Me.textout.Text = ""
        '
        'ButtonEncode
        '
        Me.ButtonEncode.Location = New System.Drawing.Point(464, 40)
        Me.ButtonEncode.Name = "ButtonEncode"
        Me.ButtonEncode.Size = New System.Drawing.Size(88, 24)
        Me.ButtonEncode.TabIndex = 15
        Me.ButtonEncode.Text = "Encode"
        '
        'ButtonDecoder
        '
        Me.ButtonDecoder.Location = New System.Drawing.Point(464, 368)
        Me.ButtonDecoder.Name = "ButtonDecoder"
        Me.ButtonDecoder.Size = New System.Drawing.Size(88, 24)
        Me.ButtonDecoder.TabIndex = 16
        Me.ButtonDecoder.Text = "Decode"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(152, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(304, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Testware version produce scrambled barcodes"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 437)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonDecoder)
        Me.Controls.Add(Me.ButtonEncode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.textout)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fontsizes)
        Me.Controls.Add(Me.print_button)
        Me.Controls.Add(Me.copy_button)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.status1)
        Me.Controls.Add(Me.properties_button)
        Me.Controls.Add(Me.barcode1)
        Me.Controls.Add(Me.data1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Dmfnet1 As dmfnet.dmfnet
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textout As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEncode As System.Windows.Forms.Button
    Friend WithEvents ButtonDecoder As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
