Imports System.ComponentModel
Imports System.Threading.Thread
Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Drawing


Namespace garmeria
Partial Public Class CustomDataGridView
    Inherits DataGridView
#Region "INICIALIZACION"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub
#End Region


#Region "PERSONALIZACION"
    ''' <summary>
    ''' Turns Enter into a move to the next cell on the right. Masking with KeyCode ignores
    ''' modifiers when matching, but keyData is passed on whole, so ProcessRightKey still sees them.
    ''' </summary>
    <UIPermissionAttribute(SecurityAction.LinkDemand, Window:=UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case (keyData And Keys.KeyCode)
            Case Keys.Enter
                Return ProcessRightKey(keyData)
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
    End Function 'ProcessDialogKey
    ''' <summary>
    ''' Covers Enter when the grid handles keys itself rather than through the dialog-key path, so
    ''' both routes behave alike.
    ''' </summary>
    <SecurityPermissionAttribute(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        If e.KeyCode = Keys.Enter Then
            Return ProcessRightKey(e.KeyData)
        Else
            Return MyBase.ProcessDataGridViewKey(e)
        End If
    End Function

    ''' <summary>
    ''' Reapplies the column settings every time the grid gets focus; it needs at least one column,
    ''' since Columns(0) is indexed directly.
    ''' </summary>
    Private Sub CustomDataGridView_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        Columns(0).Frozen = True
        For i As Integer = 0 To Me.Columns.Count - 1
            Me.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Me.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Me.Columns(i).DefaultCellStyle.Format = ""
        Next
        ' The "000" format pads the row number to three digits, so 7 shows as "007".
        Columns(0).DefaultCellStyle.Format = "000"
    End Sub

    Private Sub CustomDataGridView_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles Me.RowsAdded
        ' Writes the 1-based position of the added row into the first column, so row index 6 gets
        ' 7.
        Me.Item(0, e.RowIndex).Value = e.RowIndex + 1
    End Sub
#End Region

End Class
End Namespace
