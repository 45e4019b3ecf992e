' Declares the controls and field state of a Windows Forms form class that is split across partial
' files. The controls include tabs, grids, toolbars, text boxes, combo boxes, labels, a picture
' box and an open-file dialog, and all are WithEvents fields so Handles clauses anywhere in the
' class can bind to their events. Beside them sit two public fields, a Date, three DbDataReader
' fields and a SQL text field. Dispose frees the designer's component container before the base
' form cleans up.
Imports Npgsql
Imports System.ComponentModel
Imports System.Data.Common
Partial Public Class FrmCadClientes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any partial part of this class attach handlers with Handles clauses;
    ''' replacing one of these fields at run time moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid columns are kept as fields so code can address a column directly instead of looking it
    ''' up by index or name.
    ''' </summary>
    Friend WithEvents ColumnIdade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DialogoOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents CmdSair As System.Windows.Forms.Button
    Friend WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' Toolbar buttons are fields of their own, so a click handler can bind to a single button
    ''' rather than to the whole strip.
    ''' </summary>
    Friend WithEvents Toolbar2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents _Toolbar2_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Toolbar3 As System.Windows.Forms.ToolStrip
    Friend WithEvents _Toolbar3_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar3_Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar3_Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Image5 As System.Windows.Forms.PictureBox
    Friend WithEvents _Toolbar2_Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar2_Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Text26 As System.Windows.Forms.TextBox
    Friend WithEvents Text22 As System.Windows.Forms.TextBox
    Friend WithEvents Text21 As System.Windows.Forms.TextBox
    Friend WithEvents Text18 As System.Windows.Forms.TextBox
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so any code holding the form can read or set these; until assigned, the Boolean is
    ''' False and the String is Nothing.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo_cliente As String
    ''' <summary>
    ''' Until assigned, this holds the default Date value, so reading it early gives no real day.
    ''' </summary>
    Dim hoje As Date
    ''' <summary>
    ''' In VB.NET the As clause applies to every name in the list, so both fields are DbDataReader;
    ''' with Dim at class level they are private to the form.
    ''' </summary>
    Dim readerStatus, readerCliente As DbDataReader
    ''' <summary>
    ''' Typed as the provider-neutral DbDataReader from System.Data.Common, so any provider's
    ''' reader, including Npgsql's, can be assigned.
    ''' </summary>
    Dim readerCidade As DbDataReader
    ''' <summary>
    ''' Nothing until code assigns it.
    ''' </summary>
    Dim instrucaoSQL As String

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is only set when the designer adds non-control components, so the Nothing
        ' check avoids a NullReferenceException; disposing is False on the finalizer path, where
        ' managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the check above passed, so the form still frees its window handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
