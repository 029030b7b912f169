' Designer-side part of the frmEvacEP form, which declares only its components container.
Imports System.IO.Compression
Imports To_Rtf

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmEvacEP
    Inherits System.Windows.Forms.Form

#Region "Initialisation"
    ''' <summary>
    ''' This is Nothing until other code in the class assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Déclaration des variables"
#End Region

End Class
