Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel
Imports Microsoft.VisualBasic.PowerPacks

Public Class PointExtractTests
    ' Clicks a button of the shown form and answers each message box it opens, as a user would,
    ' from the UI thread; returns the messages in the order they came.
    Private Shared Function Click(form As Form, button As String) As List(Of String)
        Dim messages As New List(Of String)
        ' PerformClick does not return while a modal message box is open. The timer is started
        ' first so that its ticks, which run on the UI thread during the box's own message loop,
        ' can record each box and close it. This lets the click finish.
        Using answer As New Timer With {.Interval = 50}
            AddHandler answer.Tick,
                Sub()
                    ' Boxes are found by type name and visibility. ToList copies the matches first
                    ' because closing a box changes OpenForms during the loop.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                        ' The shown text is read through reflection from the box's non-public
                        ' instance field.
                        messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            answer.Start()
            ' By the time this returns, every box the click opened has been answered, so messages
            ' is complete when the Using block disposes the timer.
            CType(form.Controls(button), Button).PerformClick()
        End Using
        Return messages
    End Function

    ''' <summary>
    ''' The field names are given without extension, and the form is shown before its fields are
    ''' filled.
    ''' </summary>
    Private Shared Function Show(lettura As String, scrittura As String, layer As String, vett As String) As PointExtract
        Dim form As New PointExtract()
        form.Show()
        form.Controls("TextBoxLettura").Text = lettura
        form.Controls("TextBoxScrittura").Text = scrittura
        form.Controls("TextBoxLayer").Text = layer
        form.Controls("TextBoxVett").Text = vett
        Return form
    End Function

    ' One entity in the line layout that PointExtract reads.
    Private Shared Function Entity(kind As String, layer As String, x As String, y As String, z As String, Optional label As String = Nothing) As String
        ' Group codes and their values alternate line by line: 8 carries the layer and 10, 20 and
        ' 30 carry the coordinates. A label switches the subclass to AcDbText and adds code 40 and
        ' code 1 with the text.
        Dim lines = {"  0", kind, "  5", "2A", "330", "1F", "100", "AcDbEntity", "  8", layer, "100", If(label Is Nothing, "AcDbPoint", "AcDbText"), " 10", x, " 20", y, " 30", z}
        If label IsNot Nothing Then lines = lines.Concat({" 40", "0.5", "  1", label}).ToArray()
        ' Every entity ends with a line feed, so several can be concatenated directly into the
        ' section.
        Return String.Join(vbLf, lines) & vbLf
    End Function

    ' Writes the drawing next to the program, runs Elaborazione and returns the rows of the workbook it saved.
    Private Shared Function Extract(drawing As String, layer As String, vett As String) As String()()
        Dim folder = Application.StartupPath
        ' The entities are wrapped in a single ENTITIES section followed by EOF. On disk the names
        ' carry .dxf and .xlsx, while the form is given them bare.
        File.WriteAllText(Path.Combine(folder, "test_in.dxf"), "  0" & vbLf & "SECTION" & vbLf & "  2" & vbLf & "ENTITIES" & vbLf & drawing & "  0" & vbLf & "ENDSEC" & vbLf & "  0" & vbLf & "EOF" & vbLf)
        Try
            Dim form = Show("test_in", "test_out", layer, vett)
            ' A successful run shows exactly these two messages in this order, then disposes the
            ' form.
            Assert.Equal({"inizio lettura", "Fine Elaborazione"}, Click(form, "BtnElabora"))
            Assert.True(form.IsDisposed)
            Using book As New XLWorkbook(Path.Combine(folder, "test_out.xlsx"))
                ' Each used row becomes the strings of columns 1 through its last used cell, so
                ' gaps read as empty strings.
                Return book.Worksheet(1).RowsUsed().Select(Function(r) r.Cells(1, r.LastCellUsed().Address.ColumnNumber).Select(Function(c) c.GetString()).ToArray()).ToArray()
            End Using
        Finally
            ' Both files are removed even when an assertion fails, so the next test starts without
            ' them.
            File.Delete(Path.Combine(folder, "test_in.dxf"))
            File.Delete(Path.Combine(folder, "test_out.xlsx"))
        End Try
    End Function

    <Fact>
    Public Sub WindowShowsItsResourcesAndLine()
        Dim form As New PointExtract()
        form.Show()
        Assert.NotNull(form.Controls("BtnElabora").BackgroundImage)
        Assert.NotNull(CType(form.Controls("BtnHelp"), Button).Image)
        Assert.Equal(New Size(16, 16), form.Icon.Size)
        Assert.Contains("DXF", form.Controls("TextBox1").Text)
        Dim line = Assert.IsType(Of LineShape)(Assert.Single(CType(form.Controls("ShapeContainer1"), ShapeContainer).Shapes))
        ' The line is horizontal, from (1, 396) to (468, 396).
        Assert.Equal({1, 396, 468, 396}, {line.X1, line.Y1, line.X2, line.Y2})
        form.Close()
    End Sub

    <Fact>
    Public Sub PointsOfTheLayerGoToColumnsAToC()
        Dim rows = Extract(Entity("POINT", "RILIEVO", "12.5", "7.25", "0.0") &
                           Entity("POINT", "CONFINE", "1.0", "2.0", "3.0") &
                           Entity("POINT", "rilievo", "4.0", "5.0", "6.0") &
                           Entity("TEXT", "RILIEVO", "8.0", "9.0", "1.0", "T1") &
                           Entity("POINT", "RILIEVO", "100", "200.5", "3.75"), "RILIEVO", "P")
        ' Only POINT entities on the exactly spelled layer are kept; the other layer, the
        ' lower-case layer and the TEXT entity are dropped. Decimals come out with a comma, so
        ' 12.5 becomes 12,5.
        Assert.Equal({New String() {"12,5", "7,25", "0,0"}, New String() {"100", "200,5", "3,75"}}, rows)
    End Sub

    <Fact>
    Public Sub TextsOfTheLayerKeepTheirLabelInColumnD()
        ' The output of an earlier run under the same name is replaced.
        File.WriteAllText(Path.Combine(Application.StartupPath, "test_out.xlsx"), "")
        ' An empty file already sits under the output name. The stub's SaveAs refuses to replace
        ' it while DisplayAlerts is True, so this run passes only if the form turns alerts off.
        Dim rows = Extract(Entity("POINT", "QUOTE", "1.0", "2.0", "3.0") &
                           Entity("TEXT", "QUOTE", "12.5", "7.25", "0.5", "P1.a"), "QUOTE", "T")
        ' With T, only the TEXT entity is written, with its label in column D.
        Assert.Equal({New String() {"12,5", "7,25", "0,5", "P1.a"}}, rows)
    End Sub

    <Fact>
    Public Sub EachMissingOrWrongFieldShowsItsMessageAndWritesNothing()
        Dim form = Show("", "", "", "")
        ' Fields are checked in order, and each click reports only the first empty one. A
        ' lower-case p is then rejected with its own message.
        Assert.Equal({"Dichiarare il file in lettura"}, Click(form, "BtnElabora"))
        form.Controls("TextBoxLettura").Text = "test_in"
        Assert.Equal({"Dichiarare il file in scrittura"}, Click(form, "BtnElabora"))
        form.Controls("TextBoxScrittura").Text = "test_out"
        Assert.Equal({"Dichiarare il Layer"}, Click(form, "BtnElabora"))
        form.Controls("TextBoxLayer").Text = "RILIEVO"
        Assert.Equal({"Dichiarare se Punto o Testo (P/T)"}, Click(form, "BtnElabora"))
        form.Controls("TextBoxVett").Text = "p"
        Assert.Equal({"Errore: Dichiarare se Punto o Testo (P/T)"}, Click(form, "BtnElabora"))
        ' After every rejection the form stays open and no workbook is saved.
        Assert.False(form.IsDisposed)
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "test_out.xlsx")))
        form.Close()
    End Sub

    <Fact>
    Public Sub HelpNamesTheSampleFilesThatLieNextToTheProgram()
        Dim form As New PointExtract()
        form.Show()
        Dim message = Assert.Single(Click(form, "BtnHelp"))
        Assert.Contains("'Prova.dxf' e 'Prova.xlsx'", message)
        ' The sample files are looked for in the folder of the assembly holding PointExtract,
        ' taken from its CodeBase URI as a local path.
        Dim folder = Path.GetDirectoryName(New Uri(GetType(PointExtract).Assembly.CodeBase).LocalPath)
        Assert.True(File.Exists(Path.Combine(folder, "Prova.dxf")))
        Assert.True(File.Exists(Path.Combine(folder, "Prova.xlsx")))
        form.Close()
    End Sub
End Class
