' Declares part of a designer-generated Windows Forms form: grid text columns and toolbar controls
' held in WithEvents fields, plus a few state fields. All of these are instance members, so each
' open form object keeps its own columns, scale factors and selection.
Namespace garmeria
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of this partial class attach through Handles clauses,
    ''' and assigning a new object to one of these fields moves those handlers to that object.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_XueHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_QiX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_QiY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_QiFangWei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_QiR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_ZhongR As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The unqualified type name resolves through an import made outside this file, since the file
    ''' has no Imports of its own.
    ''' </summary>
    Friend WithEvents Page_SuiDong_DGV_XianChang As DataGridViewTextBoxColumn
    Friend WithEvents DGV_YouChaoGao_XuHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_YouChaoGao_ZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_YouChaoGao_Kuan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_YouChaoGao_PoDu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton_DongToXian As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox_DongToXian As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator

    ''' <summary>
    ''' Friend makes this flag readable and writable from anywhere in the assembly, whereas the Dim
    ''' fields below are private to the form.
    ''' </summary>
    Friend AppNeedReg As Boolean
    Dim CellObject As Object
    Dim CurrentSelectStation As SelectedItem
    ''' <summary>
    ''' Until assigned, ConPointFileName is Nothing, TotalConPointNum is 0 and both scales are 0.0,
    ''' their type defaults.
    ''' </summary>
    Dim ConPointFileName As String
    Dim TotalConPointNum As Integer
    Dim Xscale As Double
    Dim Yscale As Double

End Class
End Namespace
