' Extracts the coordinates of POINT or TEXT entities on one chosen layer from a DXF text file and
' writes them into a new Excel workbook, one entity per row. The button handler checks the four
' text boxes and opens the .dxf file next to the program. It then starts Excel through late-bound
' COM and scans the file line by line, taking values at fixed line offsets after each matching
' entity header. The workbook is saved next to the program and the form closes, while the help
' button only shows a message.
Imports System.IO

Public Class PointExtract
    Private Sub BtnElabora_Click(sender As Object, e As EventArgs) Handles BtnElabora.Click
        Dim xMySourceFile As String
        Dim MyStreamReader As StreamReader
        Dim valore, appoggio As String
        ' i is the next worksheet row, starting at 1, while iRic1 and iRic2 only count skipped
        ' lines.
        Dim i, iRic1, iRic2 As Integer

        If TextBoxLettura.Text = "" Then
            MsgBox("Dichiarare il file in lettura")
            Exit Sub
        End If
        If TextBoxScrittura.Text = "" Then
            MsgBox("Dichiarare il file in scrittura")
            Exit Sub
        End If
        If TextBoxLayer.Text = "" Then
            MsgBox("Dichiarare il Layer")
            Exit Sub
        End If
        If TextBoxVett.Text = "" Then
            MsgBox("Dichiarare se Punto o Testo (P/T)")
            Exit Sub
        End If
        ' Only the exact upper-case letters P and T pass, so p or t are rejected.
        If TextBoxVett.Text <> "P" And TextBoxVett.Text <> "T" Then
            MsgBox("Errore: Dichiarare se Punto o Testo (P/T)")
            Exit Sub
        End If

        'legge dati da file
        '----------------------------------------------------------------------------------
        xMySourceFile = Application.StartupPath & "\" & TextBoxLettura.Text & ".dxf"
        ' The file name is the text box value with .dxf appended, so Prova opens Prova.dxf in the
        ' program folder. The reader opens before the Try, so a missing file raises its error
        ' before Excel starts.
        MyStreamReader = New System.IO.StreamReader(xMySourceFile)

        i = 1
        appoggio = ""

        'apre file excel
        '----------------------------------------------------------------------------------
        Dim Excel As Object
        Dim workbook As Object
        Dim Worksheet As Object

        Try
            ' Excel is created late-bound, so its members are resolved at run time.
            Excel = CreateObject("Excel.Application")
            workbook = Excel.Workbooks.Add
            '----------------------------------------------------------------------------------
            appoggio = TextBoxLayer.Text
            Worksheet = workbook.Worksheets(1)


            MsgBox("inizio lettura")

            If TextBoxVett.Text = "P" Then

                While Not MyStreamReader.EndOfStream

                    valore = MyStreamReader.ReadLine


                    ' Matching is on whole lines, so the line must be exactly POINT with no
                    ' spaces. Taking that line as n, the loop reads lines n+1 to n+8, and the
                    ' layer test uses line n+8.
                    If valore = "POINT" Then
                        For iRic1 = 0 To 7
                            valore = MyStreamReader.ReadLine
                        Next
                        ' If the layer differs, scanning resumes at line n+9, and later lines are
                        ' again tested as possible headers.
                        If valore = appoggio Then
                            ' On a match, line n+12 goes to column A, n+14 to B and n+16 to C. The
                            ' skipped lines between them are never checked, so the file must keep
                            ' these offsets.
                            For iRic2 = 0 To 3
                                valore = MyStreamReader.ReadLine
                            Next
                            ' Decimal points become commas, so 12.5 is written as 12,5.
                            valore = Replace(valore, ".", ",")

                            'scrive suo file excel
                            '----------------------------------------------------------------------------------
                            Worksheet.Range("A" & i).Value = valore

                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            valore = Replace(valore, ".", ",")

                            ' Each match fills one row, so the second matching entity lands in A2
                            ' to C2.
                            Worksheet.Range("B" & i).Value = valore

                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            valore = Replace(valore, ".", ",")

                            Worksheet.Range("C" & i).Value = valore
                            '----------------------------------------------------------------------------------
                            i = i + 1
                        End If
                    End If

                End While
            End If

            If TextBoxVett.Text = "T" Then

                While Not MyStreamReader.EndOfStream

                    valore = MyStreamReader.ReadLine


                    ' TEXT entities use the same offsets as POINT for the layer test and for
                    ' columns A to C.
                    If valore = "TEXT" Then
                        For iRic1 = 0 To 7
                            valore = MyStreamReader.ReadLine
                        Next
                        If valore = appoggio Then
                            For iRic2 = 0 To 3
                                valore = MyStreamReader.ReadLine
                            Next
                            valore = Replace(valore, ".", ",")

                            'scrive suo file excel
                            '----------------------------------------------------------------------------------
                            Worksheet.Range("A" & i).Value = valore

                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            valore = Replace(valore, ".", ",")

                            Worksheet.Range("B" & i).Value = valore

                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            valore = Replace(valore, ".", ",")

                            Worksheet.Range("C" & i).Value = valore
                            ' Four more lines are read and line n+20 goes to column D, which,
                            ' unlike A to C, keeps its decimal points.
                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            valore = MyStreamReader.ReadLine
                            valore = MyStreamReader.ReadLine

                            Worksheet.Range("D" & i).Value = valore
                            '----------------------------------------------------------------------------------
                            i = i + 1
                        End If
                    End If

                End While
            End If


            ' This message appears before the workbook is saved.
            MsgBox("Fine Elaborazione")

            ' The workbook is saved next to the program with ".xlsx" appended, replacing one of the
            ' same name without the prompt that the hidden Excel would show.
            Excel.DisplayAlerts = False
            workbook.SaveAs(Application.StartupPath & "\" & TextBoxScrittura.Text & ".xlsx")
            ' The form closes only after the save, and the Finally block still runs afterwards.
            Me.Close()
        Finally
            ' The reader is closed and Excel quits on an error too.
            MyStreamReader.Close()
            If Excel IsNot Nothing Then Excel.Quit()
        End Try
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        MsgBox("Guarda i file di esempio 'Prova.dxf' e 'Prova.xlsx'. Per qualunque dubbio o difficoltà contattami!")
    End Sub
End Class
