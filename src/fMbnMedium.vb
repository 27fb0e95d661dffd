' Partial Windows Forms dialog: the constructor builds its controls through InitializeComponent,
' and Dispose frees the component container before the base form.
Option Explicit On
Imports System.Data.OleDb
Imports MikroBibN_17.gNamen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class fMbnMedium
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to this group box and its two radio buttons with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents frmInetWahl As GroupBox
    Friend WithEvents rbtZACK As RadioButton
    Friend WithEvents rbtOBW As RadioButton

    Private bMedNeu As Boolean
    Private bKey As Boolean
    Private sA1W As String   'Autor1 der Titelwahl bei Addition
    Private sA2W As String
    Private sA3W As String
    Private sRW As String
    Private sVlg As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on explicit disposal and only if one was assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
