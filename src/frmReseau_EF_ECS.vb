' Declares the controls of a Windows Forms dialog built on a TabControl with three tab pages. The
' dialog combines numbered sets of combo boxes, NumericUpDown counters and plus or minus buttons
' with action buttons, help buttons, a material choice, a flow check box and text boxes. Each
' control field is Friend and WithEvents, so handler methods in the other part of this partial
' class can attach to it through Handles clauses. The only non-control field is a private string
' that code elsewhere in the class reads and sets.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents, so assigning a new control to a field detaches
    ''' its Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Tc1 As System.Windows.Forms.TabControl
    Friend WithEvents TbExutoire As System.Windows.Forms.TabPage
    Friend WithEvents TbGeoReseau As System.Windows.Forms.TabPage
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnZero As System.Windows.Forms.Button
    Friend WithEvents BtnSauvegarde As System.Windows.Forms.Button
    Friend WithEvents BtnFichier As System.Windows.Forms.Button
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents BtnExutPlus As System.Windows.Forms.Button
    Friend WithEvents BtnExutMoins As System.Windows.Forms.Button
    Friend WithEvents LblExut As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblnb1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls whose names share a digit from 1 to 8 form parallel sets of combo box,
    ''' NumericUpDown, labels and plus or minus buttons. A change to the type or handling of one set
    ''' usually has to be repeated across the others, and field order here does not have to follow
    ''' the sets, as Nud1 shows.
    ''' </summary>
    Friend WithEvents Cb1App As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn2Plus As System.Windows.Forms.Button
    Friend WithEvents Btn2Moins As System.Windows.Forms.Button
    Friend WithEvents Nud2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb2 As System.Windows.Forms.Label
    Friend WithEvents Cb2App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Btn1Plus As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolTip shows text only for the controls it has been given through SetToolTip, so one
    ''' instance can serve every button and field on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Nud1 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' An ErrorProvider marks a control with an icon and message through SetError, and the mark
    ''' stays until the same control's error is reset.
    ''' </summary>
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Btn3Plus As System.Windows.Forms.Button
    Friend WithEvents Btn3Moins As System.Windows.Forms.Button
    Friend WithEvents Nud3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb3 As System.Windows.Forms.Label
    Friend WithEvents Cb3App As System.Windows.Forms.ComboBox
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents Btn8Moins As System.Windows.Forms.Button
    Friend WithEvents Nud8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb8 As System.Windows.Forms.Label
    Friend WithEvents Cb8App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents Btn7Plus As System.Windows.Forms.Button
    Friend WithEvents Btn7Moins As System.Windows.Forms.Button
    Friend WithEvents Nud7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb7 As System.Windows.Forms.Label
    Friend WithEvents Cb7App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents Btn6Plus As System.Windows.Forms.Button
    Friend WithEvents Btn6Moins As System.Windows.Forms.Button
    Friend WithEvents Nud6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb6 As System.Windows.Forms.Label
    Friend WithEvents Cb6App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents Btn5Plus As System.Windows.Forms.Button
    Friend WithEvents Btn5Moins As System.Windows.Forms.Button
    Friend WithEvents Nud5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb5 As System.Windows.Forms.Label
    Friend WithEvents Cb5App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents Btn4Plus As System.Windows.Forms.Button
    Friend WithEvents Btn4Moins As System.Windows.Forms.Button
    Friend WithEvents Nud4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblnb4 As System.Windows.Forms.Label
    Friend WithEvents Cb4App As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents BtnTrPlus As System.Windows.Forms.Button
    Friend WithEvents BtnTrMoins As System.Windows.Forms.Button
    Friend WithEvents LblTronçon As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbCarReseau As System.Windows.Forms.TabPage
    Friend WithEvents BtnHlpdtu1988CoefCorrecteur As System.Windows.Forms.Button
    ''' <summary>
    ''' After ShowDialog, the dialog's FileName is meaningful only when the result is OK, so callers
    ''' should check the returned DialogResult before reading it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GbExutMat As System.Windows.Forms.GroupBox
    Friend WithEvents CbExutMat As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Radio buttons placed in the same container are exclusive automatically. If this one and the
    ''' one below share a parent, checking one clears the other without extra code.
    ''' </summary>
    Friend WithEvents RbtnExutMat_Identique As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnExutMat_Non_Identique As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPdcLocal As System.Windows.Forms.TextBox
    Friend WithEvents BtnHlpVlimit As System.Windows.Forms.Button
    Friend WithEvents BtnHlpTuyauterie As System.Windows.Forms.Button
    Friend WithEvents BtnHlpOnglet_Exutoire As System.Windows.Forms.Button
    Friend WithEvents lblNbExut As System.Windows.Forms.Label
    Friend WithEvents lblnbTronçon As System.Windows.Forms.Label
    Friend WithEvents BtnSupprTronçon As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckBox raises CheckedChanged on each change of state, whether the change comes from the
    ''' user or from code, so handlers run again when the form sets it.
    ''' </summary>
    Friend WithEvents ChkbDebit As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHlpHp As System.Windows.Forms.Button
    Friend WithEvents TxtDebit As System.Windows.Forms.TextBox
    Friend WithEvents BtnHlpDiamImpose As System.Windows.Forms.Button
    Friend WithEvents BtnHlpDebitImpose As System.Windows.Forms.Button
    Friend WithEvents BtnHlpLongDevelop As System.Windows.Forms.Button
    ''' <summary>
    ''' Unlike the controls, this field is Private, so only code in this class can reach it. It
    ''' holds Nothing until assigned, so any code that reads it must allow for that case.
    ''' </summary>
    Private Fichier_NotedeCalcul As String

End Class
