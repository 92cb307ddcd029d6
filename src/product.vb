' Reads n_master rows whose mcode is a base code followed by exactly four characters, and shows
' them in list views. Dis_mixHistory uses P_Code, counts the rows in No_History, marks rows that
' have sales, and splits them between two lists by m_eval. Dis_mixHistory2 uses P_Code2 and fills
' a third list with a shorter row and no split. Both methods reuse the same class-level coNn,
' coMm, tB and sQL fields, and each call overwrites them. The descending sort lists the highest
' four-character suffix first.
Imports System.Data.OleDb

Partial Public Class product
    ''' <summary>
    ''' The grid columns and buttons are declared WithEvents, so event handlers can attach to them
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents GP_mix2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GP_mix3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gp_mix4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GP_mix5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents B_recipeAdd As System.Windows.Forms.Button
    Friend WithEvents B_recipedelete As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Gbox_view As System.Windows.Forms.GroupBox
    Friend WithEvents RB_view3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_view2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_view1 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents B_label_fac As System.Windows.Forms.Button
    Friend WithEvents B_label_lab As System.Windows.Forms.Button

    ''' <summary>
    ''' Fills both version lists from n_master rows whose mcode is P_Code plus a 4-character version.
    ''' Both lists are cleared first, so calling this again replaces the rows rather than adding
    ''' duplicates.
    ''' </summary>
    Sub Dis_mixHistory()
        ''加入history list
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        L_mixHistory.Items.Clear()
        L_Mix_Rhistory.Items.Clear()
        sQL = "select * from n_master where mcode like ? order by mcode desc"
        coMm = New OleDbCommand(sQL, coNn)
        ' OleDb matches ? placeholders by position, not by name. The four _ match the version
        ' suffix only, so another code that begins with P_Code is not listed.
        coMm.Parameters.AddWithValue("@mcode", P_Code & "____")
        tB = coMm.ExecuteReader

        ' No_History is reset on every call and then counts every row read, whichever of the two
        ' lists the row goes to.
        No_History = 0
        While tB.Read
            No_History = No_History + 1
            Dim Str1 As String = tB("mcode")
            Dim strr_1 As String = Strings.Right(Str1, 4)
            ' If the edate text starts as yyyy-MM-dd, taking the first 10 characters, then the
            ' last 8, then swapping the dashes gives yy.MM.dd. rdate is shortened the same way
            ' below.
            Dim str3 As String = Strings.Left(tB("edate"), 10)
            str3 = Strings.Right(str3, 8)
            str3 = Replace(str3, "-", ".")
            Dim str4 As String = Strings.Left(tB("rdate"), 10)
            str4 = Strings.Right(str4, 8)
            str4 = Replace(str4, "-", ".")
            Dim Line2 As String
            ' Rows with p_sales above zero get a star before the eval value. For example, version
            ' 0003 with m_eval 2 and some sales shows as "0003:★2" in the second column.
            If tB("p_sales") > 0 Then
                Line2 = "★" & tB("m_eval")
            Else
                Line2 = tB("m_eval")
            End If

            ' The column order here has to match the column order of both history lists, because
            ' both lists take the same item.
            Dim M() As String = {Str1, strr_1 & ":" & Line2, tB("m_title"), tB("m_title2"), tB("m_concept"), str3, str4, tB("eby"), tB("p_sales")}
            ' The second argument makes every row use image index 1 from the list's image list.
            Dim itm As New ListViewItem(M, 1)
            ' The split is on m_eval alone. A row with m_eval 3 goes to L_Mix_Rhistory, and a row
            ' with m_eval 2 or lower goes to L_mixHistory, whatever its sales.
            If tB("m_eval") > 2 Then
                L_Mix_Rhistory.Items.Add(itm)
            Else
                L_mixHistory.Items.Add(itm)
            End If

        End While
        ' The reader is closed before the connection, and both are closed only after every row has
        ' been read.
        tB.Close()
        coNn.Close()

    End Sub

    ''' <summary>
    ''' Works like Dis_mixHistory but keys on P_Code2 and fills only L_mixhistory2. It leaves
    ''' No_History unchanged and shows neither the eval value nor the sales star.
    ''' </summary>
    Sub Dis_mixHistory2()
        ''加入history list
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        L_mixhistory2.Items.Clear()
        sQL = "select * from n_master where mcode like ? order by mcode desc"
        coMm = New OleDbCommand(sQL, coNn)
        ' The same four-underscore pattern is used, so only codes that are P_Code2 plus four
        ' characters match.
        coMm.Parameters.AddWithValue("@mcode", P_Code2 & "____")
        tB = coMm.ExecuteReader

        While tB.Read
            Dim pcode As String = tB("mcode")
            Dim strr_1 As String = Strings.Right(pcode, 4)
            ' Gcode joins the base code and the version with a '#'. For example, P_Code2 "AB12"
            ' and mcode "AB120007" give "AB12#0007", and the version column shows "0007".
            Dim Gcode As String = P_Code2 & "#" & Strings.Right(pcode, 4)
            ' Each row has only four columns, so L_mixhistory2 needs at least these four columns
            ' in this order.
            Dim M2() As String = {Gcode, strr_1, tB("m_title"), tB("m_title2")}
            Dim itm As New ListViewItem(M2)
            L_mixhistory2.Items.Add(itm)

        End While
        tB.Close()
        coNn.Close()
    End Sub
End Class
