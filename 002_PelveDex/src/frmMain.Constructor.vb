' Supplies the main Krypton form's constructor, which builds its designer-generated controls, and
' a private Startup flag that is True on every new instance.
Imports System.ComponentModel
Imports System.Resources
Imports Microsoft.Office.Interop.Excel

Imports XLConst = Microsoft.Office.Interop.Excel.Constants
Imports XLWin = Microsoft.Office.Interop.Excel.Window

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Form Overrides"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Explicitly defined variables"

    ''' <summary>
    ''' Starts True because the form is still starting up when the field is initialized.
    ''' </summary>
    Dim Startup As Boolean = True
#End Region

End Class
