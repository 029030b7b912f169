' Declares a designer-generated Windows Forms window: labels, text boxes and buttons, each kept in
' a Friend WithEvents field so methods can attach to their events with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEcs_Boucle
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents Lbl_NbTronçonBECS As Label
    Friend WithEvents BtnHlpTmECS As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtDtECS As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents BtnHlpHMVrd As Button
    Friend WithEvents BtnHlpHMVC As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtHMVrd As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtHMVC As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents BtnSupprTrECS As Button
    Friend WithEvents BtnSupprTrBECS As Button

    ''' <summary>
    ''' A string kept for each instance of the form; being Private, only this class can read or set
    ''' it.
    ''' </summary>
    Private Fichier_NotedeCalcul As String

End Class
