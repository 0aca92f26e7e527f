' Saves, reopens, prints and exports the measurement report held by the Main form. A report file
' holds an Int64 length, then a text block written by SaveText, then the image bytes. OpenReport
' splits that file back apart through a temporary text file, restores the fields, measurements,
' colour and calibrations, and then checks the saved calibrations against the current ones.
' Printing is paged through the shared _lastLine field: PrepareToPrint resets it to -1 and
' PrintPage advances it on each page. The Objects array and MeasureNumber are shared by saving,
' loading and the overlay that InserisciLineeInImmagine draws on exported images.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging.ImageFormat
Imports System.IO
Imports System.Globalization
Imports LMVRotateLib
Imports System.Drawing.Drawing2D
Imports System.Drawing.Point


Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region "Stampa Report"

    ''' <summary>
    ''' Draws the operator row only when the operator box has text, so an empty field leaves no
    ''' blank row and position comes back unchanged.
    ''' </summary>
    Private Function PrintOperator(ByVal position As Single, ByVal e As PrintPageEventArgs) As Single

        If Not String.IsNullOrEmpty(txtOperator.Text) Then
            e.Graphics.DrawString(Label3.Text + " " + txtOperator.Text, Windows.Forms.Control.DefaultFont, Brushes.Black, CSng(e.MarginBounds.Left), position)
            position += Me.GetRowHeight(e.MarginBounds)
        End If

        Return position

    End Function

    ''' <summary>
    ''' Works like PrintOperator, with the auxiliary field and its Label1 caption.
    ''' </summary>
    Private Function PrintAuxiliary(ByVal position As Single, ByVal e As PrintPageEventArgs) As Single


        If Not String.IsNullOrEmpty(txtAuxiliary.Text) Then
            e.Graphics.DrawString(Label1.Text + " " + txtAuxiliary.Text, Windows.Forms.Control.DefaultFont, Brushes.Black, CSng(e.MarginBounds.Left), position)
            position += Me.GetRowHeight(e.MarginBounds)
        End If

        Return position

    End Function

    ''' <summary>
    ''' Draws one measurement string from lstMeasures at the left margin and returns the position
    ''' one row lower.
    ''' </summary>
    Private Function PrintMeasure(ByVal position As Single, ByVal e As PrintPageEventArgs, ByVal index As Integer) As Single
        e.Graphics.DrawString(CType(lstMeasures.Items(index), String), Windows.Forms.Control.DefaultFont, Brushes.Black, CSng(e.MarginBounds.Left), position)
        position += Me.GetRowHeight(e.MarginBounds)

        Return position

    End Function

    ''' <summary>
    ''' The printable height is split into 42 rows. For example, a margin area 1000 units high gives
    ''' rows of about 23.81 units, whatever the font size.
    ''' </summary>
    Private Function GetRowHeight(ByVal marginBounds As Rectangle) As Single
        Return (marginBounds.Bottom - marginBounds.Top) / 42
    End Function

    ''' <summary>
    ''' Runs once per printed page. PrintHeader is drawn on every page, but the date, operator,
    ''' auxiliary and image blocks appear only on the first page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim Top As Single = PrintHeader(e)


        ' _lastLine = -1 marks the first page of the job. On later pages it holds the index of the
        ' last line already printed.
        If _lastLine = -1 Then

            Top = PrintDate(Top, e)

            Top = PrintOperator(Top, e)

            Top = PrintAuxiliary(Top, e)

            Top = PrintImage(Top, e)

        End If


        ' The full line list is rebuilt on each page, so the indexes in _lastLine stay valid only
        ' if the measures and comments are not changed mid-job.
        Dim allLines() As String = GetAllLinesToBePrint()


        ' Resumes just after the last line printed on the previous page.
        For i As Integer = _lastLine + 1 To allLines.Length - 1
            ' A Nothing entry is the separator inserted by GetAllLinesToBePrint, and it is drawn
            ' as a rule across the margins.
            If allLines(i) Is Nothing Then
                e.Graphics.DrawLine(Pens.Black, CSng(e.MarginBounds.Left), Top, CSng(e.MarginBounds.Right), Top)
            Else
                e.Graphics.DrawString(allLines(i), Control.DefaultFont, Brushes.Black, e.MarginBounds.Left, Top)
            End If

            Top += Me.GetRowHeight(e.MarginBounds)

            ' The row that crosses the bottom margin has already been drawn. Another page is
            ' requested only if lines remain, so the last line never causes an empty page.
            If Top > e.MarginBounds.Bottom AndAlso i < allLines.Length - 1 Then
                e.HasMorePages = True
                _lastLine = i
                Return
            End If
        Next


    End Sub

    ''' <summary>
    ''' Puts the measures first, then a separator, then the Label4 caption, then each line of the
    ''' comment box. Every Array.Resize copies the array to make room for the new entries.
    ''' </summary>
    Private Function GetAllLinesToBePrint() As String()

        Dim allLines(-1) As String

        For i As Integer = 0 To lstMeasures.Items.Count - 1

            Array.Resize(allLines, allLines.Length + 1)
            allLines(allLines.Length - 1) = lstMeasures.Items(i)

        Next

        Array.Resize(allLines, allLines.Length + 1)
        allLines(allLines.Length - 1) = Nothing

        Array.Resize(allLines, allLines.Length + 1)
        allLines(allLines.Length - 1) = Label4.Text


        ' An empty comment box adds no lines, so the list ends with the caption.
        If txtComments.Text.Length > 0 Then

            Array.Resize(allLines, allLines.Length + txtComments.Lines.Length)
            Array.Copy(txtComments.Lines, 0, allLines, allLines.Length - txtComments.Lines.Length, txtComments.Lines.Length)

        End If

        Return allLines

    End Function


#End Region

#Region "Apertura salvataggio report"

    ''' <summary>
    ''' Reads calibration triplets of name, scale and unit as long as the line read contains a
    ''' period. The first line without a period is parsed as the index of the calibration in use.
    ''' Rows the file did not fill are taken from UserSettings under the Cal, Scale and Unit keys.
    ''' </summary>
    Private Sub ReadCalibration(ByVal reader As StreamReader, ByRef calibrationInUse As Integer)
        Dim c As Integer = 0 'indice di riga della matrice savedCal

        Dim tmp As String = reader.ReadLine()

        Do While tmp.IndexOf(".") <> -1

            savedCal(c, 0) = tmp
            savedCal(c, 1) = Trim(reader.ReadLine())
            savedCal(c, 2) = Trim(reader.ReadLine())
            tmp = reader.ReadLine()
            c = c + 1

        Loop

        ' Integer.Parse throws if the line is not a plain integer. This line is what SaveText
        ' writes from SelectCalibration.SelectedIndex.
        calibrationInUse = Integer.Parse(tmp)

        'Legge quelli di fabbrica
        For c = c To calibration.GetUpperBound(0)

            savedCal(c, 0) = UserSettings.GetValue("Cal" + c.ToString())
            savedCal(c, 1) = UserSettings.GetValue("Scale" + c.ToString())
            savedCal(c, 2) = UserSettings.GetValue("Unit" + c.ToString())

        Next
    End Sub

    ''Gestione report 
    Private Sub OpenReport(ByVal filename As String)
        ' Restores every report field from a file laid out as SaveReportAs writes it. The file
        ' holds an Int64 text length, then the text, then the image bytes.
        Dim commento, msg1, msg2, msg3 As String
        Dim i, t As Integer

        Dim calibrationInUse As Integer

        Dim fsReconstructed As StreamReader
        Dim FS As FileStream = New FileStream(System.IO.Path.GetTempPath() + "\reconstructed.txt", FileMode.OpenOrCreate)

        '1°
        Dim bwScrivi As BinaryWriter = New BinaryWriter(FS)
        Dim fs2 As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
        Dim br As BinaryReader = New BinaryReader(fs2)
        Dim resp1, resp2 As MsgBoxResult

        ' The 8-byte length written by bw.Write(fs1.Length) in SaveReportAs says how many bytes
        ' belong to the text block.
        i = br.ReadInt64()    'qt.ne dati
        msg1 = Messages.GetMessage("msg17")
        msg2 = Messages.GetMessage("msg18")
        msg3 = Messages.GetMessage("msg19")

        'inserisce i dati di immagine e testo in un altro file
        bwScrivi.Write(br.ReadBytes(i))   'legge i dati

        'legge i dati e li mette nella PictureBox
        ' The files are closed also when the image can't be read, so that the next report opens.
        Try
            ' Passing fs2.Length to ReadBytes asks for more bytes than remain, so it returns
            ' everything after the text block, which is the image.
            PictureBox1.Image = System.Drawing.Bitmap.FromStream(New MemoryStream(br.ReadBytes(fs2.Length)))
        Finally
            br.Close()
            fs2.Close()
            bwScrivi.Close()
            FS.Close()
        End Try
        ' The picture box is resized here so its size matches the newly loaded image.
        RidimensionaPictureBox()

        '2°
        'prende il testo presente nel file e lo assegna ai campi preposti

        fsReconstructed = My.Computer.FileSystem.OpenTextFileReader(System.IO.Path.GetTempPath() + "reconstructed.txt")


        'scarto versione
        fsReconstructed.ReadLine()
        ' These lines are read in the same order SaveText writes them, and any change there must
        ' be mirrored here. The first line, the version, is skipped.
        txtTitle.Text = fsReconstructed.ReadLine()  'definisce il titolo
        txtDate.Text = fsReconstructed.ReadLine()  'definisce la data
        txtOperator.Text = fsReconstructed.ReadLine()  'definisce l'operatore
        txtAuxiliary.Text = fsReconstructed.ReadLine()
        commento = fsReconstructed.ReadLine()  'definisce il commento
        txtComments.Text = ""
        ' Reverses the encoding in SaveText: Chr(14) becomes a carriage return and Chr(11) a line
        ' feed, so a multi-line comment that was stored on one text line is restored.
        For i = 0 To Len(commento) - 1

            Select Case commento.Chars(i)

                Case Chr(14)
                    txtComments.Text = txtComments.Text + Chr(13)

                Case Chr(11)
                    txtComments.Text = txtComments.Text + Chr(10)

                Case Else
                    txtComments.Text = txtComments.Text + commento.Chars(i)

            End Select
        Next

        lstMeasures.Items.Clear()
        ' Val tolerates the leading space that Str adds when SaveText writes the count. For
        ' example, " 3" gives 3.
        t = Val(fsReconstructed.ReadLine())  'legge il numero di misure fatte

        For i = 0 To t - 1
            lstMeasures.BeginUpdate()
            lstMeasures.Items.Add(fsReconstructed.ReadLine)
            lstMeasures.EndUpdate()

        Next i

        ' Each measure takes eight lines, the X and Y values of four points. Index 2 holds the
        ' scale reference and index 3 holds the kind of marker, as InserisciLineeInImmagine uses
        ' them.
        For i = 0 To t - 1  'legge le misure fatte e li mette nella matrice
            Objects(i, 0).X = CInt(fsReconstructed.ReadLine())
            Objects(i, 0).Y = CInt(fsReconstructed.ReadLine())
            Objects(i, 1).X = CInt(fsReconstructed.ReadLine())
            Objects(i, 1).Y = CInt(fsReconstructed.ReadLine())
            Objects(i, 2).X = CInt(fsReconstructed.ReadLine())
            Objects(i, 2).Y = CInt(fsReconstructed.ReadLine())
            Objects(i, 3).X = CInt(fsReconstructed.ReadLine())
            Objects(i, 3).Y = CInt(fsReconstructed.ReadLine())
        Next

        ' Restoring MeasureNumber to the count minus one keeps SaveText and the drawing loops,
        ' which run 0 To MeasureNumber, in step with lstMeasures.
        MeasureNumber = t - 1
        colour = fsReconstructed.ReadLine()  'legge i colori 
        chooseColour(colour)

        ReadCalibration(fsReconstructed, calibrationInUse)

        'Verifica di congruita' di calibrazione 
        For i = calibration.GetLowerBound(0) To calibration.GetUpperBound(0)
            ' And binds tighter than Or, so a calibration is replaced silently when its current
            ' name contains "[" or when all three fields match the saved ones. In every other case
            ' the user is asked.
            If calibration(i, 0).Contains("[") Or _
               StrComp(calibration(i, 0), savedCal(i, 0)) = 0 And _
               StrComp(calibration(i, 1), savedCal(i, 1)) = 0 And _
               StrComp(calibration(i, 2), savedCal(i, 2)) = 0 Then
                ReplaceCalib(i)
            Else
                resp1 = MsgBox(msg1 + " " + calibration(i, 0) + " " + msg2 + " " + savedCal(i, 0), MsgBoxStyle.YesNo)
                If resp1 = MsgBoxResult.Yes Then
                    ReplaceCalib(i)
                ElseIf calibrationInUse = i Then
                    resp2 = MsgBox(msg3, MsgBoxStyle.YesNo)
                    If resp2 = MsgBoxResult.Yes Then
                        DeleteAllObjects()
                    Else
                        ReplaceCalib(i)
                    End If
                End If
            End If
        Next

        ' LoadingOn is raised only while the calibration selection is changed and the form is
        ' refreshed, and lowered after the reader is closed.
        LoadingOn = True

        SelectCalibration.SelectedIndex = calibrationInUse

        ActivateMeasure()   'attiva il bottone Misura
        RadioButton1.Checked = True
        Me.Refresh()

        fsReconstructed.Close()
        LoadingOn = False
        RemoveGrid()    'Rimuovi la griglia dall'immagine: sara' la stampante  a tracciarla

        ' The temporary text file is deleted only on this path. An exception earlier in the method
        ' leaves it in place.
        My.Computer.FileSystem.DeleteFile(System.IO.Path.GetTempPath() + "reconstructed.txt")

    End Sub

    ''' <summary>
    ''' Replaces the combo entry at the same index, since RemoveAt followed by Insert keeps the
    ''' position. Copies the saved triplet into calibration and persists it under the same
    ''' UserSettings keys that ReadCalibration reads back.
    ''' </summary>
    Private Sub ReplaceCalib(ByVal calNum As Integer)

        SelectCalibration.Items.RemoveAt(calNum)
        SelectCalibration.Items.Insert(calNum, savedCal(calNum, 0))
        calibration(calNum, 0) = savedCal(calNum, 0)
        calibration(calNum, 1) = savedCal(calNum, 1)
        calibration(calNum, 2) = savedCal(calNum, 2)

        UserSettings.SetValue("Cal" + calNum.ToString(), savedCal(calNum, 0))
        UserSettings.SetValue("Scale" + calNum.ToString(), savedCal(calNum, 1))
        UserSettings.SetValue("Unit" + calNum.ToString(), savedCal(calNum, 2))

    End Sub

    ''' <summary>
    ''' Builds the report in two temporary files, then concatenates them behind the text length into
    ''' fn. Nothing is written when no image is loaded.
    ''' </summary>
    Private Sub SaveReportAs(ByVal fn As String)
        Dim savedMsg As String

        savedMsg = Messages.GetMessage("msg16")
        msgNoData = Messages.GetMessage("msgNoData")
        'controlla l'esistenza dell'immagine e in caso affermativo procede alla memorizzazione

        If Not PictureBox1.Image Is Nothing Then

            ' Create empties a file saved over, so no bytes of a longer report stay behind.
            Dim fs As FileStream = New FileStream(fn, FileMode.Create)
            Dim bw As BinaryWriter = New BinaryWriter(fs)
            ' SaveText and SaveImage must finish before their temporary files are opened for
            ' reading below.
            SaveText()
            SaveImage()


            Dim fs1 As FileStream = New FileStream(System.IO.Path.GetTempPath() + "saveText.txt", FileMode.Open, FileAccess.Read)
            Dim br1 As BinaryReader = New BinaryReader(fs1)
            Dim fs2 As FileStream = New FileStream(System.IO.Path.GetTempPath() + "saveImage.bmp", FileMode.Open, FileAccess.Read)
            Dim br2 As BinaryReader = New BinaryReader(fs2)

            ' fs1.Length is a Long, so this writes the 8-byte prefix that OpenReport reads with
            ' ReadInt64.
            bw.Write(fs1.Length)

            'inserisce i dati di testo nel file
            bw.Write(br1.ReadBytes(fs1.Length))

            'inserisce i dati di immagine nel file
            bw.Write(br2.ReadBytes(fs2.Length))
            MsgBox(savedMsg)

            br1.Close()
            fs1.Close()
            br2.Close()
            fs2.Close()
            bw.Close()
            fs.Close()
            My.Computer.FileSystem.DeleteFile(System.IO.Path.GetTempPath() + "saveText.txt")
            My.Computer.FileSystem.DeleteFile(System.IO.Path.GetTempPath() + "saveImage.bmp")


        Else

            MsgBox(msgNoData)

        End If

    End Sub

    ''' <summary>
    ''' Writes the report text through a VB file number. The line order, a version line "14", then
    ''' title, date, operator, auxiliary, comment, count, measures, coordinates, colour,
    ''' calibrations and selected index, is the contract OpenReport reads.
    ''' </summary>
    Private Sub SaveText()
        Dim i As Integer
        Dim commento As String
        Dim t As Integer

        'salvataggio testo
        t = FreeFile()
        FileOpen(t, System.IO.Path.GetTempPath() + "saveText.txt", OpenMode.Output)
        Print(t, "14" + vbNewLine)

        Print(t, txtTitle.Text + vbNewLine)   'Titolo 
        Print(t, txtDate.Text + vbNewLine)   'Data
        Print(t, txtOperator.Text + vbNewLine)   'Nominativo operatore
        Print(t, txtAuxiliary.Text + vbNewLine)
        commento = ""        'Commento
        ' Carriage returns become Chr(14) and line feeds Chr(11), so the whole comment stays on
        ' one line. For example, "a" CR LF "b" is stored as "a", Chr(14), Chr(11), "b".
        For i = 0 To Len(txtComments.Text) - 1

            Select Case txtComments.Text.Chars(i)

                Case Chr(13)
                    commento = commento + Chr(14)

                Case Chr(10)
                    commento = commento + Chr(11)

                Case Else
                    commento = commento + txtComments.Text.Chars(i)

            End Select
        Next
        Print(t, commento + vbNewLine)

        ' Str puts a leading space before non-negative numbers, which Val in OpenReport accepts.
        Print(t, Str(lstMeasures.Items.Count()) + vbNewLine)   'Numero di misure

        'Misure
        For i = 0 To lstMeasures.Items.Count() - 1
            Print(t, lstMeasures.Items(i) + Chr(13) + Chr(10))
        Next

        'Coordinate misure
        For i = 0 To MeasureNumber
            Print(t, Objects(i, 0).X.ToString() + vbNewLine)
            Print(t, Objects(i, 0).Y.ToString() + vbNewLine)
            Print(t, Objects(i, 1).X.ToString() + vbNewLine)
            Print(t, Objects(i, 1).Y.ToString() + vbNewLine)
            Print(t, Objects(i, 2).X.ToString() + vbNewLine)
            Print(t, Objects(i, 2).Y.ToString() + vbNewLine)
            Print(t, Objects(i, 3).X.ToString() + vbNewLine)
            Print(t, Objects(i, 3).Y.ToString() + vbNewLine)
        Next

        ' salvataggio colore
        Print(t, colour.ToString() + vbNewLine)

        'salvataggio calibrazioni
        ' Prima quelle modificate 
        For i = calibration.GetLowerBound(0) To calibration.GetUpperBound(0)
            Print(t, calibration(i, 0) + vbNewLine)
            Print(t, calibration(i, 1) + vbNewLine)
            Print(t, calibration(i, 2) + vbNewLine)
        Next i
        'Poi quella in uso
        Print(t, SelectCalibration.SelectedIndex.ToString + vbNewLine)

        FileClose(t)
    End Sub

    ''' <summary>
    ''' When SaveGridWithImage is set, the grid is drawn onto the displayed image itself before it
    ''' is written to the temporary bitmap.
    ''' </summary>
    Private Sub SaveImage()

        'Se la griglia è del sistema di misura corrente
        If SaveGridWithImage Then
            _gridForm.DrawGridOnImage(PictureBox1.Image)
        End If

        'Salvataggio immagine
        PictureBox1.Image.Save(System.IO.Path.GetTempPath() + "saveImage.bmp")

    End Sub


    Private Sub SaveAs()

        ' The report title is offered as the default file name, and reports use the .asa
        ' extension.
        SaveFileDialog1.FileName = txtTitle.Text
        SaveFileDialog1.DefaultExt = "asa"
        SaveFileDialog1.Filter = "Report file (*.asa)|*.asa"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SaveReportAs(SaveFileDialog1.FileName)
        End If

    End Sub

#End Region

#Region "Inserisci linee in immagine"

    'La funzione serve per inserire le misure sull'immagine prima di passarla alla funzione Print
    Private Sub InserisciLineeInImmagine(ByVal image As System.Drawing.Image)

        If image Is Nothing Then Exit Sub

        Dim m As Integer
        Dim g As System.Drawing.Graphics
        Dim scaleImageWidth As Single

        g = System.Drawing.Graphics.FromImage(image)

        If MeasureLineOn Or IndicateOn Then

            For m = 0 To MeasureNumber

                ' Coordinates are scaled by image width over Objects(m, 2).X. For example, a width
                ' of 2000 over 500 gives a factor of 4, so the point (100, 50) is drawn at (400,
                ' 200).
                scaleImageWidth = image.Size.Width / Objects(m, 2).X

                ' Kind 1 is a plain segment, numbered next to its start point. The measure
                ' selected in lstMeasures is drawn with a width of 4 instead of 2.
                If Objects(m, 3).X = 1 Then ' Segnalazione "Puntatore"

                    PenObjects.StartCap = LineCap.NoAnchor
                    PenObjects.EndCap = LineCap.NoAnchor

                    If m = lstMeasures.SelectedIndex Then

                        PenObjects.Width = 4

                        g.DrawLine(PenObjects, scaleImageWidth * Objects(m, 0).X, scaleImageWidth * Objects(m, 0).Y, scaleImageWidth * Objects(m, 1).X, scaleImageWidth * Objects(m, 1).Y)
                        g.DrawString((m + 1).ToString, Windows.Forms.Control.DefaultFont, numberColour, scaleImageWidth * Objects(m, 0).X + 4, scaleImageWidth * Objects(m, 0).Y + 4)

                    Else

                        PenObjects.Width = 2

                        g.DrawLine(PenObjects, scaleImageWidth * Objects(m, 0).X, scaleImageWidth * Objects(m, 0).Y, scaleImageWidth * Objects(m, 1).X, scaleImageWidth * Objects(m, 1).Y)
                        g.DrawString((m + 1).ToString, Windows.Forms.Control.DefaultFont, numberColour, scaleImageWidth * Objects(m, 0).X + 4, scaleImageWidth * Objects(m, 0).Y + 4)

                    End If

                End If

                ' Kind 2 has an arrow anchor at the start and is numbered next to its end point,
                ' with a width of 8 when selected and 5 otherwise. PenObjects keeps the last caps
                ' and width set here.
                If Objects(m, 3).X = 2 Then 'Segnalazione "Linea"

                    PenObjects.StartCap = LineCap.ArrowAnchor
                    PenObjects.EndCap = LineCap.Flat

                    If m = lstMeasures.SelectedIndex Then

                        PenObjects.Width = 8
                        g.DrawLine(PenObjects, scaleImageWidth * Objects(m, 0).X, scaleImageWidth * Objects(m, 0).Y, scaleImageWidth * Objects(m, 1).X, scaleImageWidth * Objects(m, 1).Y)
                        g.DrawString((m + 1).ToString, Windows.Forms.Control.DefaultFont, numberColour, scaleImageWidth * Objects(m, 1).X + 4, scaleImageWidth * Objects(m, 1).Y + 4)

                    Else

                        PenObjects.Width = 5
                        g.DrawLine(PenObjects, scaleImageWidth * Objects(m, 0).X, scaleImageWidth * Objects(m, 0).Y, scaleImageWidth * Objects(m, 1).X, scaleImageWidth * Objects(m, 1).Y)
                        g.DrawString((m + 1).ToString, Windows.Forms.Control.DefaultFont, numberColour, scaleImageWidth * Objects(m, 1).X + 4, scaleImageWidth * Objects(m, 1).Y + 4)

                    End If

                End If

            Next m
        End If
        ' The Graphics object from FromImage is disposed here. The image itself stays with the
        ' caller.
        g.Dispose()

    End Sub

#End Region

#Region "Esporta immagine misurata"

    'Questa procedura serve per esportare l'immagine generata dall'utilizzatore 
    Private Sub ExportImage()

        Dim indice As Integer
        Dim msgNoData As String
        msgNoData = Messages.GetMessage("msgNoData")

        SaveFileDialog1.DefaultExt = "bmp"
        SaveFileDialog1.Filter = "bmp (*.bmp)|*.bmp|jpeg (*.jpg)|*.jpg|tiff (*.tif)|*.tif"
        SaveFileDialog1.FileName = txtTitle.Text


        If Not PictureBox1.Image Is Nothing Then

            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' FilterIndex counts from 1 and follows the order of the filter string: 1 is bmp,
                ' 2 is jpeg and 3 is tiff.
                indice = SaveFileDialog1.FilterIndex 'prende l'indice del filtro selezionato

                'Se la griglia è del sistema di misura corrente
                If SaveGridWithImage Then
                    _gridForm.DrawGridOnImage(PictureBox1.Image)
                End If

                Dim image As System.Drawing.Image
                image = CType(PictureBox1.Image.Clone(), Image)

                InserisciLineeInImmagine(image)

                Select Case indice

                    Case 1 ' Bitmap

                        image.Save(SaveFileDialog1.FileName, Bmp)

                    Case 2 ' Jpeg

                        image.Save(SaveFileDialog1.FileName, Drawing.Imaging.ImageFormat.Jpeg)


                    Case 3 ' Tiff

                        image.Save(SaveFileDialog1.FileName, Drawing.Imaging.ImageFormat.Tiff)


                End Select
                ' Only the clone is disposed. PictureBox1 keeps its own image.
                image.Dispose()
            End If

        Else

            MsgBox(msgNoData)

        End If

    End Sub

#End Region

#Region "Export measurements"

    ''' <summary>
    ''' Splits a measurement string on spaces and drops the last character of the first token. For
    ''' example, "12.5m x" gives "12.5" and "x".
    ''' </summary>
    Private Function GetMeasurementsValues(ByVal value As String) As String()

        Dim tokens() As String = value.Split(" "c)
        tokens(0) = tokens(0).Substring(0, tokens(0).Length - 1) 'remove length unit of measure

        Return tokens

    End Function

    ''' <summary>
    ''' Writes the header fields, each only when not empty, and then one row per measure. Cells are
    ''' joined with the current culture's list separator, so the file uses commas in some cultures
    ''' and semicolons in others.
    ''' </summary>
    Private Sub MeasurementsToTable()

        If lstMeasures.Items.Count = 0 Then
            Dim noDataMessage As String = Messages.GetMessage("msgNoData")
            MessageBox.Show(noDataMessage, "Export", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If


        Using sfd As New SaveFileDialog()

            sfd.DefaultExt = "csv"
            sfd.Filter = "Table (*.csv)|*.csv|All files (*.*)|*.*"
            sfd.FileName = txtTitle.Text
            sfd.OverwritePrompt = True

            If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                Using tw As TextWriter = New StreamWriter(sfd.FileName, False)

                    'Write Title, Date, Operator
                    If Not String.IsNullOrEmpty(txtTitle.Text) Then
                        tw.WriteLine(String.Join(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator, Title.Text, txtTitle.Text))
                    End If
                    If txtDate.Text <> "" Then
                        tw.WriteLine(String.Join(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator, Label2.Text, txtDate.Text))
                    End If
                    If txtOperator.Text <> "" Then
                        tw.WriteLine(String.Join(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator, Label3.Text, txtOperator.Text))
                    End If
                    If txtAuxiliary.Text <> "" Then
                        tw.WriteLine(String.Join(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator, Label1.Text, txtAuxiliary.Text))
                    End If


                    For i As Integer = 0 To lstMeasures.Items.Count - 1
                        tw.WriteLine(String.Join(Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator, _
                                                       GetMeasurementsValues(lstMeasures.Items(i).ToString())))
                    Next

                End Using

            End If

        End Using

    End Sub


#End Region

#Region "Stampa"

    ''' <summary>
    ''' Printing needs an image. Resetting _lastLine to -1 before Print makes PrintPage start a
    ''' fresh job with the first-page blocks.
    ''' </summary>
    Private Sub PrepareToPrint()

        'verifica dell'esistenza dell'immagine
        If PictureBox1.Image Is Nothing Then
            Dim msg As String
            msg = Messages.GetMessage("msg20")
            MsgBox(msg)
            Exit Sub
        End If

        PrintDialog1.Document = PrintDocument1
        Dim result As DialogResult = PrintDialog1.ShowDialog()

        ' If the result is OK then print the document.
        If (result = DialogResult.OK) Then
            _lastLine = -1
            PrintDocument1.Print()
        End If
    End Sub

#End Region

#Region "Modalita Misura"

    ''' <summary>
    ''' Refuses to start measuring when no calibration is selected or when the selected name
    ''' contains "[". The message box is titled with the assembly title.
    ''' </summary>
    Private Sub LinearMeasure()
        Dim tmp As String

        ' Check if there is  a calibration active
        tmp = Messages.GetMessage("msg27")
        If SelectCalibration.SelectedIndex = -1 OrElse SelectCalibration.SelectedItem.Contains("[") Then
            MsgBox(tmp, MsgBoxStyle.Information, MyLibrary.GetAssemblyTitle)
            Exit Sub
        End If

        ' ActivateMeasure sets the measure flags only if RadioButton1 is already checked when it
        ' runs. Checking the button comes after that call.
        ActivateMeasure()   'attiva il bottone Misura
        RadioButton1.Checked = True

    End Sub

#End Region

#Region "Modalita Indica"

    Private Sub Indicate()

        ActivatePointer()
        RadioButton3.Checked = True

    End Sub

#End Region

#Region "Puntatore"

    ''' <summary>
    ''' The cross cursor is always set. MeasureLineOn, MeasureAreaOn and IndicateOn change only when
    ''' RadioButton1 is checked.
    ''' </summary>
    Private Sub ActivateMeasure()

        PictureBox1.Cursor = Cursors.Cross
        If RadioButton1.Checked Then
            MeasureLineOn = True
            MeasureAreaOn = False
            IndicateOn = False
        End If

    End Sub

    ''' <summary>
    ''' Turns line measuring off and indicating on. MeasureAreaOn is left as it was.
    ''' </summary>
    Private Sub ActivatePointer()

        PictureBox1.Cursor = Cursors.Default

        MeasureLineOn = False
        IndicateOn = True

    End Sub

#End Region

#Region "Importa immagine"

    'Questa procedura serve per importare un'immagine che verra' utilizzata per le misure
    Private Sub ImportImage()

        Dim windowTitle As String = Messages.GetMessage("msg23")
        Dim failedText As String = Messages.GetMessage("msg24")

        OpenImageFile.Filter = "Image files (*.bmp; *.jpg; *.tif; *.gif)|*.bmp; *.jpg; *.tif; *.gif"
        OpenImageFile.Title = windowTitle


        'Check if an image is already loaded
        If Not PictureBox1.Image Is Nothing Then

            'Si vuole esportare l'immagine?
            Dim msg As String = Messages.GetMessage("msg25")

            If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ExportImage()
            End If
        End If

        If OpenImageFile.ShowDialog() = DialogResult.OK Then

            DeleteAllObjects()
            ShowPicture(Image.FromFile(OpenImageFile.FileName))
            RidimensionaPictureBox()

        Else

            MsgBox(failedText)

        End If
        ' RemoveGrid runs whether or not a new image was chosen.
        RemoveGrid()    'Rimuovi la griglia dall'immagine: sara' la stampante  a tracciarla
    End Sub

#End Region

#Region "Translate"

    ''' <summary>
    ''' Sets up the given calibration slot from fixed inputs: a length of 0, the points (0, 0) and
    ''' (1, 0), a third point with X = 1, the form's EmptyText as name and an empty unit. All of
    ''' these go through CalculateAndSaveCalibration.
    ''' </summary>
    Private Sub defaultCalibration(ByVal calibrationNumber As Integer)

        Dim p1 As Point, p2 As Point, p3 As Point
        Dim length As Single
        p1.X = 0
        p1.Y = 0
        p2.X = 1
        p2.Y = 0
        p3.X = 1
        length = 0
        CalculateAndSaveCalibration(length, p1, p2, p3, Me.EmptyText, "", calibrationNumber)

    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share the same translated text, so the two stay
    ''' consistent when live video starts or stops.
    ''' </summary>
    Private Sub TraduciStartLiveVideo()
        tsmniShowLiveVideo.Text = Messages.GetTraduzione("StartLiveVideo")
        tsbtnShowLiveVideo.ToolTipText = Messages.GetTraduzione("StartLiveVideo")
    End Sub

    Private Sub TraduciStopLiveVideo()
        tsmniShowLiveVideo.Text = Messages.GetTraduzione("StopLiveVideo")
        tsbtnShowLiveVideo.ToolTipText = Messages.GetTraduzione("StopLiveVideo")
    End Sub

#End Region

End Class
