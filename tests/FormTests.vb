' Each job of Form1, driven through its controls as a user would.
Public Class FormTests

    ''' <summary>
    ''' Shows the form and pumps pending messages once, so work done on showing, such as the first
    ''' encoding, is finished before a test asserts.
    ''' </summary>
    Private Shared Function Shown() As testv.Form1
        Dim f As New testv.Form1()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Runs act while a timer hands the first window opened over it to onModal, which must close it
    ' without throwing: the test asserts afterwards.
    Private Shared Sub WithModal(ByVal act As Action, ByVal onModal As Action(Of Form))
        ' A Tick-based timer fires only while messages are pumped, as they are inside a modal
        ' dialog's loop, so it can reach a window that act is blocked on.
        Dim t As New Timer() With {.Interval = 200}
        ' The count before act is the index the first newly opened form will take in OpenForms.
        Dim owner As Integer = Application.OpenForms.Count
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count > owner Then
                                   ' Stopped before onModal runs so a later tick cannot hand over
                                   ' the same window again.
                                   t.Stop()
                                   onModal(Application.OpenForms(owner))
                               End If
                           End Sub
        t.Start()
        act()
        ' Also stops the timer when act opened no window, so it cannot tick during a later test.
        t.Stop()
    End Sub

    <Fact>
    Public Sub StartEncodesInitialDataAtHeight12()
        Using f = Shown()
            Assert.Equal({"2", "4", "6", "8", "10", "12", "14"}, f.fontsizes.Items.Cast(Of String)())
            Assert.Equal("12", f.fontsizes.SelectedItem)
            ' The expected text is the form's initial data with each neighbouring pair swapped, as
            ' "Da" becomes "aD"; BarDecode reads the symbol back without undoing the swap.
            Assert.Equal("aDataMrtxiB raocedF no tiKt", f.Dmfnet1.BarDecode(f.barcode1.Text))
            Assert.StartsWith("DataMatrix", f.status1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingAndEncodeFillBarcodeAndStatus()
        Using f = Shown()
            ' Setting the text alone must re-encode, since no button is clicked before this check.
            f.data1.Text = "HELLO"
            Assert.Equal("EHLLO", f.Dmfnet1.BarDecode(f.barcode1.Text))
            ' Both outputs are blanked so the click has to fill them again.
            f.barcode1.Text = ""
            f.status1.Text = ""
            f.ButtonEncode.PerformClick()
            Assert.Equal("EHLLO", f.Dmfnet1.BarDecode(f.barcode1.Text))
            Assert.Equal("DataMatrix 12 x 12", f.status1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FontHeightSetsBarcodeFontSize()
        Using f = Shown()
            f.fontsizes.SelectedIndex = 1
            ' Index 1 of the list "2" to "14" is "4", so the barcode font becomes 4 points.
            Assert.Equal(4.0F, f.barcode1.Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub PropertiesHandsCaptionBackAndRemakesBarcode()
        Dim edited As Object = Nothing
        Using f = Shown()
            WithModal(AddressOf f.properties_button.PerformClick,
                      Sub(dialog)
                          ' Takes the object shown in the dialog's grid, to check that the dialog
                          ' edits Dmfnet1 itself.
                          edited = dialog.Controls.OfType(Of PropertyGrid)().Select(Function(g) g.SelectedObject).FirstOrDefault()
                          ' Stands in for a user edit; after closing, the form must copy Caption
                          ' into data1 and re-encode, and "NEW" scrambled is "ENW".
                          f.Dmfnet1.Caption = "NEW"
                          dialog.Close()
                      End Sub)
            Assert.Same(f.Dmfnet1, edited)
            Assert.Equal("NEW", f.data1.Text)
            Assert.Equal("ENW", f.Dmfnet1.BarDecode(f.barcode1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsBarcodeOnClipboard()
        Using f = Shown()
            f.copy_button.PerformClick()
            Assert.Equal(f.barcode1.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub PrintMakesAPageWithoutErrorBox()
        ' A new file in this folder counts as the printed page, so files already there are counted
        ' first.
        Dim folder = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder).Length, 0)
        Dim box As String = Nothing
        Using f = Shown()
            WithModal(AddressOf f.print_button.PerformClick,
                      Sub(dialog)
                          box = dialog.Text
                          dialog.Close()
                      End Sub)
        End Using
        ' Any window opened during printing is taken as an error box.
        Assert.Null(box)
        ' Polls up to 60 times, 500 ms apart, about 30 seconds, because the page can arrive after
        ' printing returns.
        For i = 1 To 60
            If IO.Directory.Exists(folder) AndAlso IO.Directory.GetFiles(folder).Length > before Then Return
            Threading.Thread.Sleep(500)
        Next
        Assert.True(False, "no page reached the printer's folder " & folder)
    End Sub

    <Fact>
    Public Sub DecodeShowsScrambledData()
        Using f = Shown()
            f.data1.Text = "HELLO"
            f.ButtonDecoder.PerformClick()
            Assert.Equal("EHLLO", f.textout.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyDataBlanksBarcodeUntilDataComesBack()
        Using f = Shown()
            f.data1.Text = ""
            Assert.Equal("", f.barcode1.Text)
            Assert.NotEqual("", f.status1.Text)
            Assert.DoesNotContain("DataMatrix", f.status1.Text)
            f.data1.Text = "A"
            Assert.NotEqual("", f.barcode1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DecodingTextThatIsNoBarcodeGivesNothing()
        Using f = Shown()
            ' None of these characters is a block character, so every module reads as light and no
            ' symbol can be decoded.
            f.barcode1.Text = "hello"
            f.ButtonDecoder.PerformClick()
            Assert.Equal("", f.textout.Text)
            Assert.True(f.Dmfnet1.ErrorCode > 0)
        End Using
    End Sub
End Class
