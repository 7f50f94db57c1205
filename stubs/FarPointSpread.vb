' Stand-in for the FarPoint Spread grid control (FarPoint.Win.Spread), which no package registry serves.
' Only the members GarmeNia calls; FpSpread is the framework's DataGridView and each SheetView hands on to it.
Namespace FarPoint.Win.Spread

    Public Enum ClipboardCopyOptions
        All
    End Enum

    Public Class FpSpread
        Inherits DataGridView

        Public ReadOnly Property Sheets As New List(Of SheetView)

        Public Sub New()
            AllowUserToAddRows = False
            Me.ReadOnly = True
            Sheets.Add(New SheetView(Me))
        End Sub
    End Class

    Public Class Cell
        Private ReadOnly grid As DataGridView
        Private ReadOnly row, column As Integer

        Friend Sub New(grid As DataGridView, row As Integer, column As Integer)
            Me.grid = grid
            Me.row = row
            Me.column = column
        End Sub

        Public Property Value As Object
            Get
                If row < 0 Then Return grid.Columns(column).HeaderText
                Return grid.Rows(row).Cells(column).Value
            End Get
            Set(value As Object)
                If row < 0 Then
                    grid.Columns(column).HeaderText = CStr(value)
                Else
                    grid.Rows(row).Cells(column).Value = value
                End If
            End Set
        End Property

        Public Property Text As String
            Get
                Return If(Value Is Nothing, "", Value.ToString())
            End Get
            Set(value As String)
                Me.Value = value
            End Set
        End Property
    End Class

    ''' <summary>Row -1 of a grid: its column headers.</summary>
    Public Class ColumnHeader
        Private ReadOnly grid As DataGridView

        Friend Sub New(grid As DataGridView)
            Me.grid = grid
        End Sub

        Public ReadOnly Property Cells(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(grid, -1, column)
            End Get
        End Property
    End Class

    Public Class SheetView
        Private ReadOnly grid As DataGridView
        Private selection As Rectangle = Rectangle.Empty

        Friend Sub New(grid As DataGridView)
            Me.grid = grid
            ColumnHeader = New ColumnHeader(grid)
        End Sub

        Public Property RowCount As Integer
            Get
                Return grid.RowCount
            End Get
            Set(value As Integer)
                grid.RowCount = value
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return grid.ColumnCount
            End Get
            Set(value As Integer)
                grid.ColumnCount = value
            End Set
        End Property

        Public ReadOnly Property Cells(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(grid, row, column)
            End Get
        End Property

        Public ReadOnly Property ColumnHeader As ColumnHeader

        Public WriteOnly Property Cursor As Cursor
            Set(value As Cursor)
                grid.Cursor = value
            End Set
        End Property

        ''' <summary>Empties the cells of the range; dataOnly keeps the formatting, which this grid does not have.</summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r As Integer = row To Math.Min(row + rowCount, grid.RowCount) - 1
                For c As Integer = column To Math.Min(column + columnCount, grid.ColumnCount) - 1
                    grid.Rows(r).Cells(c).Value = Nothing
                Next
            Next
        End Sub

        ''' <summary>A row of -1 selects whole columns, every row.</summary>
        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            If row < 0 Then
                row = 0
                rowCount = grid.RowCount
            End If
            ' Each call replaces the single stored range, so ClipboardCopy copies only the last
            ' range added and the grid shows no highlight. In FarPoint Spread, AddSelection adds
            ' the range to the sheet's selected ranges alongside the earlier ones.
            selection = New Rectangle(column, row, Math.Min(columnCount, grid.ColumnCount - column), Math.Min(rowCount, grid.RowCount - row))
        End Sub

        Public Sub ClearSelection()
            selection = Rectangle.Empty
            grid.ClearSelection()
        End Sub

        ''' <summary>Puts the selected cells on the clipboard as text: tabs between cells, a line break after each row.</summary>
        Public Sub ClipboardCopy(options As ClipboardCopyOptions)
            Dim text As New System.Text.StringBuilder
            For r As Integer = selection.Top To selection.Bottom - 1
                Dim cells As New List(Of String)
                For c As Integer = selection.Left To selection.Right - 1
                    cells.Add(Me.Cells(r, c).Text)
                Next
                text.Append(String.Join(ChrW(9), cells)).Append(Environment.NewLine)
            Next
            If text.Length > 0 Then Clipboard.SetText(text.ToString())
        End Sub
    End Class

End Namespace
