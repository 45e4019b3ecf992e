' Holds state for a Windows Forms window: public fields that callers can set from outside, private
' fields holding data readers and a SQL text string, and the window's controls declared
' WithEvents. Dispose releases the components container only on an explicit dispose, then always
' hands off to the base Form.
Partial Public Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays Nothing when no components were added, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public and uninitialized, so this is Nothing until another class assigns it.
    ''' </summary>
    Public codigo_cliente As String
    Public cobrarJuros As Boolean
    Private codigo_autorizado As String
    Private percentualDeJuros As Double
    Private telaCarrega As Boolean
    Private indice As Integer
    ''' <summary>
    ''' Typed as the abstract DbDataReader, so a reader from any ADO.NET provider can be stored;
    ''' each starts as Nothing.
    ''' </summary>
    Private readerAutorizado As System.Data.Common.DbDataReader
    Private readerCliente As System.Data.Common.DbDataReader
    Private readerContasReceber As System.Data.Common.DbDataReader
    Private readerContasRecebidas As System.Data.Common.DbDataReader
    Private readerUltimasCompras As System.Data.Common.DbDataReader
    Private readerCredito As System.Data.Common.DbDataReader
    Private readerContato As System.Data.Common.DbDataReader
    Private instrucaoSQL As String

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' True on an explicit Dispose call and false during finalization, when managed objects
        ' must not be touched.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base Form can free its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' With WithEvents, Handles clauses bind to whatever control the field holds, so assigning a
    ''' new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
End Class
