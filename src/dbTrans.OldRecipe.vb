' Loads one stored recipe for slot sX into shared per-slot arrays of item codes, quantities and
' comments. It also holds a button handler that creates a table. Read_OldRecipe reads a main row
' keyed by Sel_Now for up to 50 items and an "E" row for items past 50. For each set 2 to rNo it
' reads a suffixed row that holds only quantities. Comments come either from per-item C columns or
' from one CCT string, which SepStr splits at the end. B_wongen_Click does not depend on the rest
' and creates n_won_gen through the Sql_W connection.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class dbTrans
    ''' <summary>
    ''' sX picks the slot in every shared array and rNo is how many quantity sets to load.
    ''' Find_Recipe ends as 1 only when the main row exists, and M_wonNo(sX) then holds the item
    ''' count.
    ''' </summary>
    Private Sub Read_OldRecipe(ByRef sX As Integer, ByRef rNo As Integer)
        'Sel_Now 로 지금 recipe에 대한것을 Sel_old로 대체 function화 하여 M_wonNo(sX)최대값 확정 넘기기...
        Dim zX As Single
        Dim wCmt1 As String
        Dim txY, m2X, m3X As Integer
        Dim i As Short, xX, nzQ As Short
        Dim m4X As Integer
        Dim y2X, y3X As Integer

        xX = 1

        coNn3 = New OleDbConnection(Sql_P)
        coNn3.Open()

        ' The key is P_Code, "M", the slot number, "P" and Sel_Now, so sX=2 gives P_Code & "M2P" &
        ' Sel_Now. Trim removes the leading space that Str adds to non-negative numbers.
        aa = P_Code & "M" & Trim(Str(sX)) & "P" & Sel_Now
        sQL = "select * from recipe where rcode = ?"
        coMm = New OleDbCommand(sQL, coNn3)
        coMm.Parameters.AddWithValue("@rcode", aa)
        tB = coMm.ExecuteReader
        rstr = " " : Find_Recipe = 0
        ' Everything is reset before the lookup, so a missing row leaves a count of 0. y2X and m4X
        ' also stay 0 in that case, so no item loop runs, and SepStr gets a single space, which it
        ' ignores.
        M_wonNo(sX) = 0 : T_quan(sX, 1) = 0 : T_quan(sX, 2) = 0

        If tB.Read Then
            'Sel_Now 로 지금 recipe에 대한것을 Sel_old로 대체 function화 하여 M_wonNo(sX)최대값 확정 넘기기...
            Find_Recipe = 1
            M_wonNo(sX) = tB("wonno")
            '생산a,b 중 최대값인것을 찾아야함.
            If User_Team = "ice" Then
                RXX = tB("cno")
                If VarType(RXX) = vbNull Then
                    m4X = 0 : RXX = tB("CCT")
                    If VarType(RXX) <> vbNull Then rstr = RXX
                Else
                    m4X = RXX : rstr = " "
                End If
            Else
                m4X = 1
            End If

            ' The main row holds at most 50 items, and y2X also bounds the quantity loops below.
            If M_wonNo(sX) <= 50 Then y2X = M_wonNo(sX) Else y2X = 50
            For xX = 1 To y2X
                ' Item xX uses column suffix xX+10, so item 1 reads W11, Q11 and C11, and item 50
                ' reads W60.
                WxX = "W" & Trim(Str(xX + 10))
                QxX = "Q" & Trim(Str(xX + 10))
                CxX = "C" & Trim(Str(xX + 10))

                RXX = tB(WxX)
                ' A null code keeps the earlier W_Code value for this slot, while W_Cmt is always
                ' cleared.
                If VarType(RXX) <> vbNull Then W_Code(sX, xX) = RXX
                W_Quan(sX, xX) = tB(QxX)
                ' Set 1 of W_Qu_X is the main row's quantity, and sets 2 to rNo come from the
                ' suffixed rows below.
                W_Qu_X(sX, 1, xX) = W_Quan(sX, xX)
                W_Cmt(sX, xX) = ""
                If m4X > 10 Then
                    RXX = tB(CxX)
                    If VarType(RXX) <> vbNull Then W_Cmt(sX, xX) = RXX
                End If
            Next

        End If

        'extra
        If M_wonNo(sX) > 50 Then
            ' Items past 50 are stored in a separate row whose key has "E" where the main key has
            ' "M".
            aa = P_Code & "E" & Trim(Str(sX)) & "P" & Sel_Now
            sQL = "select * from recipe where rcode = ?"
            coMm = New OleDbCommand(sQL, coNn3)
            coMm.Parameters.AddWithValue("@rcode", aa)
            tB = coMm.ExecuteReader
            If tB.Read Then
                For xX = 51 To M_wonNo(sX)
                    ' Here the suffix is xX-40, so item 51 reads W11 and item 60 reads W20. Codes
                    ' are assigned without a null check, and the quantity is also copied into
                    ' W_Qu_K.
                    WxX = "W" & Trim(Str(xX - 40))
                    QxX = "Q" & Trim(Str(xX - 40))
                    CxX = "C" & Trim(Str(xX - 40))
                    W_Code(sX, xX) = tB(WxX)
                    W_Quan(sX, xX) = tB(QxX)
                    W_Qu_X(sX, 1, xX) = W_Quan(sX, xX)
                    W_Qu_K(sX, 1, xX) = W_Quan(sX, xX)
                    W_Cmt(sX, xX) = ""
                    If m4X > 20 Then
                        RXX = tB(CxX)
                        If VarType(RXX) <> vbNull Then W_Cmt(sX, xX) = RXX
                    End If
                Next
            End If
        End If

        'MV2
        If rNo > 1 Then
            ' Set nzQ uses the main key with nzQ appended, for example ...Sel_Now & "2". Only Q
            ' columns are read and null becomes 0; if the row is missing, the set is left
            ' unchanged.
            For nzQ = 2 To rNo
                'MV1 Qty
                aa = P_Code & "M" & Trim(Str(sX)) & "P" & Sel_Now & Trim(Str(nzQ))
                sQL = "select * from recipe where rcode = ?"
                coMm = New OleDbCommand(sQL, coNn3)
                coMm.Parameters.AddWithValue("@rcode", aa)
                tB = coMm.ExecuteReader
                If tB.Read Then
                    For xX = 1 To y2X
                        QxX = "Q" & Trim(Str(xX + 10))
                        RXX = tB(QxX)
                        If VarType(RXX) = vbNull Then
                            W_Qu_X(sX, nzQ, xX) = 0
                        Else
                            W_Qu_X(sX, nzQ, xX) = RXX
                        End If
                    Next
                End If

                'now Extra
                If M_wonNo(sX) > 50 Then
                    ' The same E-row mapping applies to extra quantity sets, so item 51 reads Q11
                    ' of the suffixed E row.
                    aa = P_Code & "E" & Trim(Str(sX)) & "P" & Sel_Now & Trim(Str(nzQ))
                    sQL = "select * from recipe where rcode = ?"
                    coMm = New OleDbCommand(sQL, coNn3)
                    coMm.Parameters.AddWithValue("@rcode", aa)
                    tB = coMm.ExecuteReader
                    If tB.Read Then
                        For xX = 51 To M_wonNo(sX)
                            QxX = "Q" & Trim(Str(xX - 40))
                            RXX = tB(QxX)
                            If VarType(RXX) = vbNull Then
                                W_Qu_X(sX, nzQ, xX) = 0
                            Else
                                W_Qu_X(sX, nzQ, xX) = RXX
                            End If
                        Next
                    End If
                End If
            Next
        End If
        ' Only the last opened reader is closed here, along with the connection.
        tB.Close() : coNn3.Close()

        ' m4X is 0 for the ice team with a null cno, or when no main row was found.
        If m4X = 0 Then SepStr(sX, rstr)
    End Sub


    ''' <summary>
    ''' Splits rstr into entries separated by "|", each starting with a two-digit column number. The
    ''' text after the first three characters goes to W_Cmt(sX, number-10), matching W11 to item 1.
    ''' </summary>
    Public Sub SepStr(ByRef sX As Short, ByRef rstr As String)
        Dim ZX As String, sts As Short, vX As String, zvX As String, yX, ysX As Short, iyX, iysX As Short
        ZX = rstr

        yX = Len(ZX)
        If yX > 1 Then
            Do
                ' iyX counts passes, so the loop stops after 201 passes even if text remains.
                iyX = iyX + 1 : sts = 0
                For iysX = 1 To yX
                    If Mid(ZX, iysX, 1) = "|" Then
                        ' ysX points one past the "|", so each cut includes the "|" and the
                        ' character after it.
                        ysX = iysX + 1 : sts = 1 : Exit For
                    End If
                Next

                ' When no "|" is left, the whole remainder is the last entry.
                If sts = 0 Then ysX = yX
                zvX = Strings.Left(ZX, ysX)

                vX = Replace(zvX, "|", "")

                ' Entries of three characters or fewer, once the "|" is removed, are skipped.
                If Len(vX) > 3 Then
                    ' Trace for "11 ab| 12 cd": the first cut is "11 ab| ", giving vX "11 ab ",
                    ' index 11-10=1 and comment "ab". The remainder "12 cd" then gives index 2 and
                    ' comment "cd".
                    iX = Val(Strings.Left(vX, 2) - 10)
                    W_Cmt(sX, iX) = Trim(Strings.Right(vX, Len(vX) - 3))
                End If

                ' The consumed part is dropped, so the remainder shrinks by ysX characters each
                ' pass and the loop ends at length 0.
                ZX = Strings.Right(ZX, yX - ysX) : yX = Len(ZX)

            Loop Until yX < 1 Or iyX > 200
        End If
    End Sub

    ''' <summary>
    ''' Builds a CREATE TABLE for n_won_gen with wcode as the clustered primary key and runs it on a
    ''' new Sql_W connection. The message box appears only if ExecuteNonQuery returns without
    ''' throwing.
    ''' </summary>
    Private Sub B_wongen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_wongen.Click
        coNn2 = New OleDbConnection(Sql_W)
        coNn2.Open()

        sQL = "CREATE TABLE n_won_gen("
        sQL = sQL & "wcode varchar(8)"
        sQL = sQL & ",class nvarchar(20) NOT NULL"
        sQL = sQL & ",class2 nvarchar(20) DEFAULT '-'"
        sQL = sQL & ",wname NVarChar(60) NOT NULL"
        sQL = sQL & ",wname2 NVarChar(60) NOT NULL"
        sQL = sQL & ",wname3 NVarChar(60) NOT NULL"
        sQL = sQL & ",wname4 NVarChar(60) NOT NULL"
        sQL = sQL & ",wname5 NVarChar(60) NOT NULL"
        sQL = sQL & ",rby NVarChar(30) NOT NULL"
        sQL = sQL & ",eby NVarChar(20) NOT NULL"
        sQL = sQL & ",rdate datetime "
        sQL = sQL & ",edate datetime "
        sQL = sQL & ",M_cur smallint"
        sQL = sQL & ",M_FOB smallint"
        sQL = sQL & ",w_cost1 real"
        sQL = sQL & ",w_cost2 real"
        sQL = sQL & ",w_cost3 real"
        sQL = sQL & ",w_cost4 real"
        sQL = sQL & ",w_cost5 real"
        sQL = sQL & ",w_v1 smallint"
        sQL = sQL & ",w_v2 smallint"
        sQL = sQL & ",w_v3 smallint"
        sQL = sQL & ",w_v4 smallint"
        sQL = sQL & ",w_v5 smallint"
        sQL = sQL & ",w_v6 smallint"
        sQL = sQL & ",w_c1 real"
        sQL = sQL & ",w_c2 real"
        sQL = sQL & ",w_c3 real"
        sQL = sQL & ",w_c4 real"
        sQL = sQL & ",w_c5 real"
        sQL = sQL & ",w_c6 real"
        sQL = sQL & ",w_c7 real"
        sQL = sQL & ",w_c8 real"
        sQL = sQL & ",w_c9 real"
        sQL = sQL & ",w_c10 real"
        sQL = sQL & ",w_c11 real"
        sQL = sQL & ",w_c12 real"
        sQL = sQL & ",w_c13 real"
        sQL = sQL & ",w_c14 real"
        sQL = sQL & ",w_c15 real"
        sQL = sQL & ",w_c16 real"
        sQL = sQL & ",w_c17 real"
        sQL = sQL & ",w_tx1 nvarchar(30) NOT NULL"
        sQL = sQL & ",w_tx2 nvarchar(80) NOT NULL"
        sQL = sQL & ",w_tx3 nvarchar(80) NOT NULL"
        sQL = sQL & ",w_tx4 nvarchar(80) NOT NULL"
        sQL = sQL & ",w_tx5 nvarchar(80) NOT NULL"
        sQL = sQL & ",w_tx6 nvarchar(160) NOT NULL"
        sQL = sQL & ",w_tx7 nvarchar(80) NOT NULL"
        sQL = sQL & ",w_tx8 nvarchar(80) NOT NULL"
        sQL = sQL & ",CONSTRAINT [PK_Product] PRIMARY KEY CLUSTERED (wcode))"

        coMm2 = New OleDbCommand(sQL, coNn2)
        coMm2.ExecuteNonQuery()
        MsgBox("Table 작성완료")
    End Sub


End Class
