' A Windows Forms form class that keeps Jet database access objects, a connection string, parallel
' label arrays and print-layout values as form-level state. Its constructor only builds the
' designer controls.
Imports System.Data.OleDb
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class label_fac
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit dispose, and only when the designer
            ' created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Dim lvt As ListViewItem
    Dim coNn As OleDbConnection
    Dim sQL As String
    Dim coMm As OleDbCommand
    Dim tB As OleDbDataReader

    ''' <summary>
    ''' main.DB_dir is joined directly to the file name, so it must end with a path separator.
    ''' </summary>
    Dim Sql_L1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + main.DB_dir + "SPCLABEL.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    ' 현재 선택된 행
    Public hno As Integer
    Public No_KFDA As Integer

    ''' <summary>
    ''' These three arrays are declared with upper bound 200, so each has 201 slots (0 to 200).
    ''' </summary>
    Public KFDA_T(200) As Short ' 20070613 추가
    Public kFDA_N(200) As String ' 20070613 추가
    Public KFDA_L(200) As String

    Public MaxT As Short
    Public bmy As Short
    Public CN As Short
    Public strx As String

    Public by1 As Short ' 불용
    Public inY As Single
    Public S_code As String ' 제품코드
    Public What2 As String ' 폰트
    Dim i As Short

    Public SignY As Single
    Public SignX As Single

    Public bX3 As Integer
    Public Py As Integer

    Public Py2 As Integer
    Public Dy As Integer

    Public No_Printed As Integer
    Public Pg_No As Integer

    Public Kpx As Integer

    ''' <summary>
    ''' WithEvents lets handlers marked Handles docToPrint receive this document's print events.
    ''' </summary>
    Private WithEvents docToPrint As New PrintDocument

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
