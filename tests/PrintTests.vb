' The print form's sheets and the factory and lab labels, reached from the main window.
Imports System.Drawing.Printing
Imports System.Reflection
Imports M = WindowsApplication1.main

''' <summary>
''' Drives the print form and the factory and lab label forms through their controls, then checks
''' main's shared state, rows read back through Db, and the pages each PrintDocument draws. Pages
''' swaps in a PreviewPrintController so a document renders to bitmaps without a printer. Ink and
''' Differ then measure those bitmaps, by dark pixels or by exact pixel equality inside a rectangle.
''' Most tests pick the second tab first, which loads the recipe that later steps read. The one real
''' print polls lpstat until the PDF queue shows a newer completed job.
''' </summary>
Public Class PrintTests
    Private Function OpenPrint() As WindowsApplication1.Print
        CType(Part(Open(), "PrintToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        Return Active(Forms.Print)
    End Function

    Private Sub Click(ByVal form As Object, ByVal name As String)
        ' Goes through the control's OnClick via Raise rather than PerformClick, so it also works
        ' on controls that are not buttons.
        Raise(Part(form, name), "OnClick", EventArgs.Empty)
    End Sub

    Private Sub PickTab(ByVal p As WindowsApplication1.Print, ByVal i As Integer)
        Dim tabs As TabControl = Part(p, "Tab_Print")
        ' The index is set before the click is raised, so the form's mouse-click handler sees the
        ' new tab as selected.
        tabs.SelectedIndex = i
        Raise(tabs, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>Pages of a form's document as a preview draws them.</summary>
    Private Function Pages(ByVal form As Object, ByVal doc As String) As Bitmap()
        Dim d As PrintDocument = Part(form, doc)
        ' The old controller is put back after Print, so a later print from the form's own buttons
        ' takes its normal path.
        Dim old = d.PrintController
        Dim c As New PreviewPrintController
        d.PrintController = c
        d.Print()
        d.PrintController = old
        ' The preview controller yields one page-info entry per page drawn; each image is cast to
        ' Bitmap so GetPixel can read it.
        Return c.GetPreviewPageInfo().Select(Function(x) CType(x.Image, Bitmap)).ToArray()
    End Function

    ''' <summary>Pixels that are not white inside a part of a page.</summary>
    Private Function Ink(ByVal b As Bitmap, ByVal r As Rectangle) As Integer
        ' Samples every second column and row, so a 700 by 100 area tests 350 × 50 = 17,500
        ' points; a point counts when its brightness is below 0.5, and Ink, the implicit return
        ' value, starts at zero.
        For x = r.Left To r.Right - 1 Step 2
            For y = r.Top To r.Bottom - 1 Step 2
                If b.GetPixel(x, y).GetBrightness() < 0.5 Then Ink += 1
            Next
        Next
    End Function

    Private Function Differ(ByVal a As Bitmap, ByVal b As Bitmap, ByVal r As Rectangle) As Boolean
        For x = r.Left To r.Right - 1
            For y = r.Top To r.Bottom - 1
                ' Exact color comparison over every pixel; the first mismatch returns True, and an
                ' area with none falls through to the implicit False.
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return True
            Next
        Next
    End Function

    Private Const Lab = "SPCLABEL"

    <Fact> Public Sub PickRecipeAndTestQuantity()
        Dim p = OpenPrint()
        PickTab(p, 1)
        Same(1, M.S_Recipe, "recipe picked")
        Same("정제수", M.W_Name2(3), "its raw materials read")
        Dim va As TextBox = Part(p, "T_va")
        ' Cleared first so the typed text is the whole value; the expected T_qs is 100 times the
        ' entry, shown with two decimals.
        va.Text = ""
        Type(va, "2" & vbCr)
        Same("200.00", CType(Part(p, "T_qs"), TextBox).Text, "test quantity")
    End Sub

    <Fact> Public Sub RecipeSheetPreviewsAndPrintsToPdf()
        Dim p = OpenPrint()
        PickTab(p, 1)
        Dim page = Pages(p, "docToPrint")
        Same(1, page.Length, "pages")
        Same(3, M.M_wonNo(1), "rows")
        Same("주정", M.w_nameCB(1), "first row")
        Check(Ink(page(0), New Rectangle(60, 280, 700, 100)) > 100, "rows drawn")
        Click(p, "B_PreView")
        Dim before = LastJob()
        Click(p, "B_print")
        ' Waits up to 100 × 100 ms, about ten seconds, for a completed job numbered above the one
        ' seen before the print.
        For i = 1 To 100
            If LastJob() > before Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Check(LastJob() > before, "a job done by the PDF printer after a preview")
    End Sub

    ''' <summary>The number of the last job the PDF printer has done (cups-pdf wrote its PDF).</summary>
    Private Function LastJob() As Integer
        ' Redirecting output needs UseShellExecute off; "-W completed -o PDF" lists the PDF
        ' queue's completed jobs.
        Dim lp = Process.Start(New ProcessStartInfo("lpstat", "-W completed -o PDF") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read to the end before WaitForExit, so a full pipe cannot keep lpstat from
        ' exiting.
        Dim jobs = Text.RegularExpressions.Regex.Matches(lp.StandardOutput.ReadToEnd(), "PDF-(\d+)")
        lp.WaitForExit()
        ' Job ids appear as PDF-<n>; DefaultIfEmpty(0) makes an empty list give 0 instead of Max
        ' throwing.
        Return jobs.Cast(Of Text.RegularExpressions.Match)().Select(Function(j) CInt(j.Groups(1).Value)).DefaultIfEmpty(0).Max()
    End Function

    <Fact> Public Sub ProductSheetsPreview()
        Dim p = OpenPrint()
        PickTab(p, 1)
        For Each b In {"B_PrintBrief", "B_printHuga", "B_printPspec", "B_printEspec"}
            Click(p, b)
        Next
        ' The four buttons must leave four entries in Runner.Shown; any entry mentioning an error
        ' fails the test and lists them all.
        Same(4, Runner.Shown.Count, "four previews")
        Check(Not Runner.Shown.Any(Function(s) s.Contains("error")), "no error: " & String.Join("|", Runner.Shown))
        Same("10000 샘플 향료", p.T_2, "title line from the product")
    End Sub

    <Fact> Public Sub SpecsPrintTheirLastRowAndTheBriefItsTitle()
        Dim p = OpenPrint()
        ' Twelve spec rows; the last gets a blank title and method, so only its requirement text
        ' can put ink on the page.
        For i = 1 To 12
            M.pWwT(i) = "  항목 " & i : M.pWwR(i) = "규격" : M.pWwM(i) = "방법"
        Next
        M.pWwT(12) = "" : M.pWwM(12) = ""
        For Each d In {"docPspec", "doc_Espec"}
            ' Each document is drawn twice with only row 12's requirement changed, so any pixel
            ' difference shows the last row is printed.
            M.pWwR(12) = "규격 가나다"
            Dim a = Pages(p, d)(0)
            M.pWwR(12) = "규격 마바사"
            Check(Differ(a, Pages(p, d)(0), New Rectangle(0, 0, 827, 900)), d & ": last row printed")
        Next
        Check(Ink(Pages(p, "docBrief")(0), New Rectangle(70, 65, 150, 40)) > 20, "brief title after a spec")
    End Sub

    <Fact> Public Sub BriefPlantTableHoldsItsLastPlant()
        Dim p = OpenPrint()
        For i = 1 To 4
            M.F_Fac(i) = "공장 " & i : M.F_Line(i) = "라인"
        Next
        Dim a = Pages(p, "docBrief")(0)
        M.F_Fac(3) = "" : M.F_Line(3) = ""
        Dim b = Pages(p, "docBrief")(0)
        ' Collects every pixel row that differs; the band from first to last must be under 30
        ' pixels, so blanking plant 3 leaves the rows after it in place.
        Dim rows = Enumerable.Range(0, a.Height).Where(Function(y) Differ(a, b, New Rectangle(0, y, a.Width, 1))).ToArray()
        Check(rows.Last() - rows.First() < 30, "only the blank plant's row changes: " & rows.First() & " to " & rows.Last())
    End Sub

    <Fact> Public Sub BlankLinesPerPagePrints()
        Dim p = OpenPrint()
        PickTab(p, 1)
        CType(Part(p, "T_linePg"), TextBox).Text = ""
        ' With the three seeded rows and an empty lines-per-page box, one row goes on each page
        ' and the totals on a fourth.
        Same(4, Pages(p, "docToPrint").Length, "a row a page, then the totals")
    End Sub

    <Fact> Public Sub AllMixesKeepThePickedRecipeAndEachTotal()
        Dim p = OpenPrint()
        PickTab(p, 1)
        ' Seeds one included product whose mix 11 has a single 669042 line of 7; P_IncPro is reset
        ' in Finally because main's state carries into later tests.
        M.P_IncPro = 1 : M.P_IncName(1) = "포함" : M.M_wonNo(11) = 1 : M.W_Code(11, 1) = "669042" : M.W_Qu_X(11, 1, 1) = 7
        Try
            CType(Part(p, "CK_inmix"), CheckBox).Checked = True
            Click(p, "B_printPspec")
            Same(1, M.S_Recipe, "picked recipe kept")
            Pages(p, "docToPrint")
            Same(30, M.sX, "merged list printed")
            Same(7, M.W_Qu_X(30, 1, 9), "total of the included product")
            CType(Part(p, "CK_inmix"), CheckBox).Checked = False
            Pages(p, "docToPrint")
            ' Clearing the box makes the next drawing go back to the single picked recipe.
            Same(1, M.sX, "picked recipe printed once the box is cleared")
        Finally
            M.P_IncPro = 0
        End Try
    End Sub

    <Fact> Public Sub SaveSettingsIntoUserRow()
        Dim p = OpenPrint()
        CType(Part(p, "T_Fontsize"), TextBox).Text = "12"
        CType(Part(p, "T_linespace"), TextBox).Text = "1.8"
        ' Settings land in the admin row of insa: font size in op_15, line spacing in op_14.
        Click(p, "B_save")
        Same(12, Db("Use", "select op_15 from insa where sabun='admin'"), "font size")
        Same(1.8, Db("Use", "select op_14 from insa where sabun='admin'"), "line spacing")
    End Sub

    Private Function OpenFac() As WindowsApplication1.label_fac
        Click(Open(), "B_label_fac")
        Dim l = Forms.label_fac
        Type(Part(l, "T_search"), "샘플" & vbCr)
        Dim list As ListView = Part(l, "L_product")
        ' Clicks five pixels inside the first found item's bounds, so the hit test lands on that
        ' item.
        Dim at = list.Items(0).Bounds
        Raise(list, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, at.X + 5, at.Y + 5, 0))
        Return l
    End Function

    <Fact> Public Sub FactoryLabelLoadsSettingsAndProduct()
        ' Written before the form opens, so its load reads n10 into T_top0 and n28/n29 into the
        ' second and third bold boxes.
        Db(Lab, "update setv set n10=7,n28=0,n29=1")
        Dim l = OpenFac()
        Same("7", CType(Part(l, "T_top0"), TextBox).Text, "setting")
        Check(Not CType(Part(l, "Ck_bold2"), CheckBox).Checked AndAlso CType(Part(l, "Ck_bold3"), CheckBox).Checked, "bold 2 and 3 from n28 and n29")
        Same("(착색료)", CType(Part(l, "g_kfda"), DataGridView).Item(3, 1).Value, "KFDA table")
        Same("샘플", CType(Part(l, "T_name0"), TextBox).Text, "product loaded")
        Same("샘플", CType(Part(l, "T_name6"), TextBox).Text, "its report")
    End Sub

    <Fact> Public Sub FactoryLabelSavesProductAndAlias()
        Dim l = OpenFac()
        CType(Part(l, "T_name0"), TextBox).Text = "바닐라"
        ' An answer is queued before each click for the prompt it raises; registering the alias
        ' adds a second code row.
        Runner.Answers.Enqueue("873")
        Click(l, "B_save_p")
        Same("바닐라", Db(Lab, "select kname from code where id=1"), "product saved")
        Runner.Answers.Enqueue("873")
        Click(l, "B_RegistPro")
        Same(2, Db(Lab, "select count(*) from code"), "alias registered")
    End Sub

    <Fact> Public Sub FactoryLabelPrintsItsPagesAndLogsTheLot()
        Dim l = OpenFac()
        ' A code of 0 sets five copies, one page per 10 kg of 100 kg, and the fifth page must
        ' carry ink.
        Type(Part(l, "T_code3"), "0" & vbCr)
        Same("5", CType(Part(l, "T_ncopy"), TextBox).Text, "pages for 100 kg of 10 kg")
        Dim page = Pages(l, "docToPrint")
        Same(5, page.Length, "pages")
        Check(Ink(page(4), New Rectangle(0, 0, 827, 400)) > 50, "label drawn")
        Click(l, "B_print")
        Check(CStr(Db(Lab, "select history from code where id=1")).StartsWith(" ■ "), "lot logged")
    End Sub

    <Fact> Public Sub LabLabelPrintsFromTheStartPosition()
        Click(Open(), "B_label_lab")
        Dim l = Forms.label_lab
        Click(l, "B_team1")
        Same("샘플", CType(Part(l, "G_list"), DataGridView).Item(1, 0).Value, "team sample listed")
        ' bs3 sets the start position to 3; the first page must still show the first entry.
        Click(l, "bs3")
        Check(Ink(Pages(l, "docToPrint")(0), New Rectangle(0, 0, 827, 1169)) > 20, "entry 1 printed at position 3")
    End Sub

    <Fact> Public Sub LabLabelShowsOnlyTheNewTeamAndTheDateAsSet()
        Click(Open(), "B_label_lab")
        Dim l = Forms.label_lab
        Click(l, "B_team1")
        Dim g As DataGridView = Part(l, "G_list")
        ' Row 1 is filled on team 1's list, then team 3 is loaded; the row must come back blank,
        ' not keep team 1's entry.
        Edit(g, 1, 1, "바닐라")
        Click(l, "B_team3")
        Same("", g.Item(1, 1).Value, "no entry left from the longer list")
        ' Ink with Ck_date checked is the baseline; clearing the box must draw less.
        Dim dated = Ink(Pages(l, "docToPrint")(0), New Rectangle(0, 0, 827, 1169))
        CType(Part(l, "Ck_date"), CheckBox).Checked = False
        Check(Ink(Pages(l, "docToPrint")(0), New Rectangle(0, 0, 827, 1169)) < dated, "date left off")
    End Sub
End Class
