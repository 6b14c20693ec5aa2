' Turns the text typed in data1 into a barcode string through Dmfnet1, shows it in barcode1 in the
' AZTW font, and lets the user print, copy or decode it. Nearly every event goes through
' doBarcode. It copies data1 into Dmfnet1.Caption, then reads back Barcode, ErrorCode and Status.
' Once bUpdate is set, it also rebuilds the display font at the size picked in fontsizes.
Partial Public Class Form1

    ''' <summary>
    ''' Stays False until Load or a size change, so doBarcode builds no font before the size list
    ''' has items.
    ''' </summary>
    Dim bUpdate As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ar As New System.Collections.ArrayList
        Dim i As Integer
        ' Yields "2", "4" … "14", seven entries, so index 5 selects "12".
        For i = 2 To 14 Step 2
            ar.Add(i.ToString())
        Next i
        fontsizes.DataSource = ar
        fontsizes.SelectedIndex = 5
        bUpdate = True
        Call doBarcode()
    End Sub

    Private Sub data1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data1.TextChanged
        Call doBarcode()
    End Sub

    Private Sub doBarcode()
        Dmfnet1.Caption = data1.Text
        If bUpdate Then
            Dim barcodeFont As System.Drawing.Font
            ' SelectedItem is a string such as "12", and CType turns it into the Single 12.
            barcodeFont = New System.Drawing.Font("AZTW", CType(fontsizes.SelectedItem, Single), Drawing.FontStyle.Regular)
            Dim oldFont As System.Drawing.Font = barcode1.Font
            barcode1.Font = barcodeFont
            ' The box may keep its old font when the new one is equal; dispose the one it does not hold.
            If barcode1.Font Is barcodeFont Then oldFont.Dispose() Else barcodeFont.Dispose()
        End If

        barcode1.Text = Dmfnet1.Barcode
        ' On an error the barcode box is cleared, but status1 still shows Dmfnet1.Status.
        If (Dmfnet1.ErrorCode > 0) Then
            barcode1.Text = ""
        End If
        status1.Text = Dmfnet1.Status
    End Sub

    Private Sub properties_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles properties_button.Click
        Dmfnet1.Properties()
        ' Writing Caption back into data1 fires TextChanged, which already calls doBarcode.
        data1.Text = Dmfnet1.Caption
        doBarcode()
    End Sub

    Private Sub fontsizes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles fontsizes.SelectedIndexChanged

        bUpdate = True
        doBarcode()

    End Sub

    Private Sub print_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print_button.Click
        Try
            PrintDocument1.Print()
        Catch ex As Exception
            ' The second argument is the caption, so the exception text lands in the title bar.
            MessageBox.Show("An error occurred while printing", ex.ToString())
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
                            ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                            Handles PrintDocument1.PrintPage
        Dim myFont As New Font("AZTW", _
            CType(fontsizes.SelectedItem, Single), FontStyle.Regular)

        Dim br As Brush
        br = New SolidBrush(Color.Black)

        ' Document units are 1/300 inch, so (100, 300) is about a third of an inch from the left
        ' and one inch down.
        e.Graphics.PageUnit = GraphicsUnit.Document

        e.Graphics.DrawString(barcode1.Text, myFont, br, 100, 300)
        myFont.Dispose()
        br.Dispose()
        e.HasMorePages = False
    End Sub

    Private Sub copy_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copy_button.Click
        Clipboard.SetDataObject(barcode1.Text)
    End Sub

    Private Sub ButtonEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEncode.Click
        Call doBarcode()
    End Sub

    Private Sub ButtonDecoder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDecoder.Click
        ' Decodes whatever barcode1 shows, which is empty after an encoding error.
        textout.Text = Dmfnet1.BarDecode(barcode1.Text)
    End Sub

End Class
