' Stand-in for the vendor's DataMatrix barcode-font encoder component, which can't be had here.
' It hands the ECC 200 encoding and decoding on to ZXing.Net and writes the symbol with Unicode
' block characters instead of the vendor font's map. Like the testware build that the form names,
' it scrambles the data before encoding.
Public Class dmfnet
    Inherits Component

    Public Enum bCode
        dmfnetAuto
    End Enum

    ' A text line holds two module rows; the index of its character is 2 * top + bottom (1 = dark).
    ' Light is the blank braille cell, as wide as a block where a plain space is narrower.
    Private Const Blocks As String = ChrW(&H2800) & "▄▀█"

    Public Property ByteNumber As Integer
    Public Property Caption As String = ""
    Public Property CodeType As bCode
    Public Property ErrorCode As Integer
    Public Property SecurityLevel As Integer
    Public Property StartMode As Integer
    Public Property Status As String = ""
    Public Property String2 As String = ""

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public ReadOnly Property Barcode As String
        Get
            Dim m As BitMatrix
            Try
                m = New Datamatrix.DataMatrixWriter().encode(Scramble(Caption), BarcodeFormat.DATA_MATRIX, 0, 0)
            Catch ex As Exception
                Return Fail(ex.Message)
            End Try
            Dim sb As New System.Text.StringBuilder
            For y As Integer = 0 To m.Height - 1 Step 2
                For x As Integer = 0 To m.Width - 1
                    sb.Append(Blocks(If(m(x, y), 2, 0) + If(y + 1 < m.Height AndAlso m(x, y + 1), 1, 0)))
                Next
                sb.Append(vbCrLf)
            Next
            ErrorCode = 0
            Status = String.Format("DataMatrix {0} x {1}", m.Height, m.Width)
            Return sb.ToString()
        End Get
    End Property

    Public Function BarDecode(ByVal text As String) As String
        Dim lines() As String = text.Split(New Char() {ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        Dim width As Integer = 0
        For Each line As String In lines
            width = Math.Max(width, line.Length)
        Next
        Dim result As DecoderResult = Nothing
        If width > 0 Then
            Dim m As New BitMatrix(width, 2 * lines.Length)
            For y As Integer = 0 To lines.Length - 1
                For x As Integer = 0 To lines(y).Length - 1
                    Dim k As Integer = Blocks.IndexOf(lines(y)(x))
                    m(x, 2 * y) = k >= 2
                    m(x, 2 * y + 1) = k = 1 OrElse k = 3
                Next
            Next
            Try
                result = New Datamatrix.Internal.Decoder().decode(m)
            Catch ex As Exception
            End Try
        End If
        If result Is Nothing Then Return Fail("The text holds no readable DataMatrix symbol")
        ErrorCode = 0
        Status = "Decoded"
        Return result.Text
    End Function

    Public Sub Properties()
        Using f As New Form()
            f.Text = "dmfnet Properties"
            f.Controls.Add(New PropertyGrid() With {.Dock = DockStyle.Fill, .SelectedObject = Me})
            f.ShowDialog()
        End Using
    End Sub

    ' The testware build swaps each pair of neighbouring characters: "HELLO" is encoded as "EHLLO".
    Private Shared Function Scramble(ByVal data As String) As String
        Dim c() As Char = data.ToCharArray()
        For i As Integer = 0 To c.Length - 2 Step 2
            Dim t As Char = c(i)
            c(i) = c(i + 1)
            c(i + 1) = t
        Next
        Return New String(c)
    End Function

    Private Function Fail(ByVal reason As String) As String
        ErrorCode = 1
        Status = reason
        Return ""
    End Function
End Class
