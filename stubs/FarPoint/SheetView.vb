' Stand-in for FarPoint Spread for WinForms (FarPoint.Win.Spread), which no registry here serves:
' the sheet model, with only the members that the PDS forms and pelnodexModComSpread use.
' A cell's colours and font fall back to its row's, then to its column's.
Imports System.ComponentModel

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Default]
        MultiRange
    End Enum

    Public Enum SelectionUnit
        Cell
        Row
    End Enum

End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Enum OperationMode
        Normal
        ExtendedSelect
    End Enum

    Public Class Style
        Friend Parents As Style() = {}
        Private _backColor As Color
        Private _foreColor As Color
        Private _font As Font

        Public Property Locked As Boolean
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment

        Public Property BackColor As Color
            Get
                If _backColor.IsEmpty Then Return Parents.Select(Function(p) p.BackColor).FirstOrDefault(Function(c) Not c.IsEmpty)
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                If _foreColor.IsEmpty Then Return Parents.Select(Function(p) p.ForeColor).FirstOrDefault(Function(c) Not c.IsEmpty)
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(_font, Parents.Select(Function(p) p.Font).FirstOrDefault(Function(f) f IsNot Nothing))
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property
    End Class

    Public Class Cell
        Inherits Style

        Public Property Value As Object
        Public Property Border As Object

        Friend ReadOnly Property Text As String
            Get
                Return If(Value Is Nothing, "", Value.ToString())
            End Get
        End Property
    End Class

    Public Class Column
        Inherits Style

        Public Property Width As Single
        Public Property Label As String
        Public Property Tag As Object
        Public Property Resizable As Boolean = True
    End Class

    Public Class Row
        Inherits Style

        Public Property Height As Single
        Friend ReadOnly Cells As New Dictionary(Of Integer, Cell)
    End Class

    ''' <summary>The rows or the columns of an area: Default is the style that new ones take their size from.</summary>
    Public Class AxisCollection(Of T As New)
        Friend ReadOnly List As New List(Of T)

        Public ReadOnly Property [Default] As New T

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return List(index)
            End Get
        End Property

        Public Function [Get](index As Integer) As T
            Return List(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>Adds new items at the end, or drops those past count with all they hold.</summary>
        Friend Sub Resize(count As Integer)
            If count < List.Count Then List.RemoveRange(count, List.Count - count)
            While List.Count < count
                List.Add(New T)
            End While
        End Sub
    End Class

    Public Class CellCollection
        Private ReadOnly area As SheetArea

        Friend Sub New(area As SheetArea)
            Me.area = area
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim owner As Row = area.Rows(row)
            Dim columnStyle As Column = area.Columns(column)
            Dim cell As Cell = Nothing
            If Not owner.Cells.TryGetValue(column, cell) Then
                cell = New Cell With {.Parents = {owner, columnStyle}}
                owner.Cells(column) = cell
            End If
            Return cell
        End Function
    End Class

    ''' <summary>A grid of rows and columns: the sheet itself, or one of its headers.</summary>
    Public Class SheetArea
        Public Sub New()
            Cells = New CellCollection(Me)
        End Sub

        Public ReadOnly Property Rows As New AxisCollection(Of Row)
        Public ReadOnly Property Columns As New AxisCollection(Of Column)
        Public ReadOnly Property Cells As CellCollection
        ''' <summary>
        ''' No cell reads DefaultStyle in this stub, because a cell falls back only to its row and
        ''' then its column. In the library, properties the cell leaves unset can also come from the
        ''' sheet's default style.
        ''' </summary>
        Public ReadOnly Property DefaultStyle As New Style

        Public Overridable Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
            Set(value As Integer)
                Rows.Resize(value)
            End Set
        End Property

        Public Overridable Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
            Set(value As Integer)
                Columns.Resize(value)
            End Set
        End Property
    End Class

    Public Class SheetView
        Inherits SheetArea
        Implements ISupportInitialize

        Friend Owner As FpSpread

        Public Sub New()
            ColumnHeader.RowCount = 1
            ColumnFooter.RowCount = 1
            Rows.Default.Height = 20
            Columns.Default.Width = 60
        End Sub

        Public ReadOnly Property ColumnHeader As New SheetArea
        Public ReadOnly Property ColumnFooter As New SheetArea
        Public ReadOnly Property RowHeader As New SheetArea
        Public ReadOnly Property FilterBar As New SheetArea
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New Style
        Public ReadOnly Property FilterBarHeaderStyle As New Style
        Public ReadOnly Property SheetCornerStyle As New Style
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveColumnIndex As Integer
        Public Property ActiveRowIndex As Integer
        Public Property OperationMode As OperationMode
        ''' <summary>
        ''' Protect and each cell's Locked are only stored in this stub, and nothing here stops a
        ''' cell from being edited. In the library, a locked cell on a protected sheet cannot be
        ''' edited.
        ''' </summary>
        Public Property Protect As Boolean
        Public Property SelectionPolicy As Model.SelectionPolicy
        Public Property SelectionUnit As Model.SelectionUnit

        Public Overrides Property RowCount As Integer
            Get
                Return MyBase.RowCount
            End Get
            Set(value As Integer)
                MyBase.RowCount = value
                Owner?.SheetChanged()
            End Set
        End Property

        Public Overrides Property ColumnCount As Integer
            Get
                Return MyBase.ColumnCount
            End Get
            Set(value As Integer)
                MyBase.ColumnCount = value
                ColumnHeader.ColumnCount = value
                ColumnFooter.ColumnCount = value
                Owner?.SheetChanged()
            End Set
        End Property

        ''' <summary>Empties the sheet: no rows, no columns.</summary>
        Public Sub Reset()
            ' This stub's Reset only empties the rows and columns and keeps SheetName, the styles
            ' and every other property as they were. The library's Reset also returns the sheet's
            ' other settings to their defaults.
            RowCount = 0
            ColumnCount = 0
        End Sub

        Friend Function ColumnWidth(column As Integer) As Single
            Return If(Columns(column).Width > 0, Columns(column).Width, Columns.Default.Width)
        End Function

        Friend Function RowHeight(row As Integer) As Single
            Return If(Rows(row).Height > 0, Rows(row).Height, Rows.Default.Height)
        End Function

        Friend Function HeaderText(column As Integer) As String
            Return If(Columns(column).Label, ColumnHeader.Cells(0, column).Text)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
