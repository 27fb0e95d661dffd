' Designer-managed part of a Windows Forms form, holding the component container and the grid
' column fields, plus a few private fields and a constant that the rest of this partial class can
' share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    'Für Windows Form-Designer erforderlich
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The column fields are declared WithEvents, so methods anywhere in this partial class can
    ''' attach to their events with a Handles clause.
    ''' </summary>
    Friend WithEvents BuchNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Umfang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Beilagen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reihe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTitel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BAutor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BSys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Platz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verldat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntlA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LesNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErgBib As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' BM is the only checkbox column here; all other columns hold text cells.
    ''' </summary>
    Friend WithEvents BM As System.Windows.Forms.DataGridViewCheckBoxColumn

    Private hO As Object
    ''' <summary>
    ''' drDR is created along with each form instance, so it is not Nothing unless reassigned.
    ''' </summary>
    Private drDR As New DR
    Private b1X As Boolean
    ''' <summary>
    ''' Keeps the text "keine Aktion" as one compile-time value, so every use gets the identical
    ''' string.
    ''' </summary>
    Private Const KEINEAKTION As String = "keine Aktion"
    ''' <summary>
    ''' At class level, Dim declares a Private field; both sort strings stay Nothing until assigned.
    ''' </summary>
    Dim sSrtMed As String
    Dim sSrtBen As String

End Class
