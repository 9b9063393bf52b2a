' Stand-in for Microsoft Excel, a host program that is not rebuilt here. There is no COM off
' Windows: CreateObject("Excel.Application") makes the class below, found by its ProgId in the
' program's folder. It has only the members mngExcelD calls and keeps the cells it is given; made
' visible, it shows each sheet the only way it can here: it prints the used cells to standard
' output, one row a line, tab-separated.
Imports System.Runtime.InteropServices

<ProgId("Excel.Application")> _
Public Class Application
    Private ReadOnly m_objWorkbooks As New Workbooks
    Private m_blnVisible As Boolean

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return m_objWorkbooks
        End Get
    End Property

    Public Property Visible As Boolean
        Get
            Return m_blnVisible
        End Get
        Set(ByVal value As Boolean)
            m_blnVisible = value
            If value Then
                m_objWorkbooks.Show()
            End If
        End Set
    End Property
End Class

Public Class Workbooks
    Private ReadOnly m_lstBooks As New List(Of Workbook)

    Public Function Add() As Workbook
        Dim objBook As New Workbook
        m_lstBooks.Add(objBook)
        Return objBook
    End Function

    Friend Sub Show()
        For Each objBook As Workbook In m_lstBooks
            objBook.Show()
        Next
    End Sub
End Class

Public Class Workbook
    Private ReadOnly m_objSheets As New List(Of Worksheet) From {New Worksheet}

    Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
        Get
            Return m_objSheets(index - 1)
        End Get
    End Property

    Friend Sub Show()
        For Each objSheet As Worksheet In m_objSheets
            objSheet.Show()
        Next
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly m_dicCells As New Dictionary(Of Tuple(Of Integer, Integer), Range)

    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Range
        Get
            Dim objKey As Tuple(Of Integer, Integer) = Tuple.Create(row, column)
            If Not m_dicCells.ContainsKey(objKey) Then
                m_dicCells(objKey) = New Range
            End If
            Return m_dicCells(objKey)
        End Get
    End Property

    Friend Sub Show()
        If m_dicCells.Count = 0 Then
            Return
        End If
        Dim intRows As Integer = m_dicCells.Keys.Max(Function(k) k.Item1)
        Dim intColumns As Integer = m_dicCells.Keys.Max(Function(k) k.Item2)
        For intRow As Integer = 1 To intRows
            Dim strFields As New List(Of String)
            For intColumn As Integer = 1 To intColumns
                Dim objCell As Range = Nothing
                m_dicCells.TryGetValue(Tuple.Create(intRow, intColumn), objCell)
                strFields.Add(If(objCell Is Nothing, "", Convert.ToString(objCell.Value)))
            Next
            Console.WriteLine(String.Join(vbTab, strFields))
        Next
    End Sub
End Class

Public Class Range
    Public Property Value As Object
End Class
