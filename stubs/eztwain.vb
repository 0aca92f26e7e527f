' Stand-in for the EZTwain TWAIN scanner library and a scanner behind it, which this machine does
' not have. Its one source is chosen, or not, in a message box as in the TWAIN source dialog; a scan,
' unless cancelled, draws a page and hands it to the clipboard, as the driver does.
Public Module eztwain

    Public Function TWAIN_SelectImageSource(ByVal hwnd As Integer) As Short
        If MessageBox.Show("Stand-in Scanner", "Select Source", MessageBoxButtons.OKCancel) = DialogResult.OK Then Return 1
        Return 0
    End Function

    Public Function TWAIN_AcquireToClipboard(ByVal hwnd As Integer, ByVal wPixTypes As UInteger) As Short
        If MessageBox.Show("Scan a page", "Stand-in Scanner", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Return 0
        Dim page As New Bitmap(850, 1100)
        Using g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            ' A ruler with a mark every 100 pixels, and the time of the scan.
            g.DrawLine(Pens.Black, 100, 200, 700, 200)
            For x As Integer = 100 To 700 Step 100
                g.DrawLine(Pens.Black, x, 190, x, 210)
            Next
            g.DrawString("Scanner " & Date.Now.ToString(), SystemFonts.DefaultFont, Brushes.Black, 100, 100)
        End Using
        Clipboard.SetImage(page)
        Return 1
    End Function

End Module
