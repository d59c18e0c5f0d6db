' Declares the main window as a Krypton form: it holds the designer-managed control fields, a
' Dispose override that frees the designer's component container, and a few private fields for
' worksheet, year and theme values. The Excel alias import is what lets the wsPreview field be
' typed as Excel.Worksheet. The controls are created and wired elsewhere in the partial class.
' Because they are WithEvents fields, any Handles clauses there attach automatically when each
' field is assigned.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Workspace
Imports ComponentFactory.Krypton.Navigator

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'frmMain overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, meaning Dispose was called
        ' explicitly rather than from a finalizer. The Nothing check covers a form whose designer
        ' code never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so the Krypton form can still
        ' release its own resources on either path.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Each WithEvents field rebinds its Handles clauses when it is reassigned. Replacing a control
    ''' instance at runtime therefore moves its event handlers to the new object, and assigning
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnDoIt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents regMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pgJahresplan As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pgOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ttForm As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The field shares its name with the user control type PelveDex.ucCommonOptions. Inside
    ''' frmMain the bare name means this instance, so the type is always qualified.
    ''' </summary>
    Friend WithEvents ucCommonOptions As PelveDex.ucCommonOptions
    Friend WithEvents btnLicense As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblInsertAtTXT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSheetName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTabColorTXT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTOCSheetNameTXT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTabColor As System.Windows.Forms.Label
    Friend WithEvents btnChooseTabColor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents clHeadingFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtHeading As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents clHeadingSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblHeadingFontTXT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblHeadingCellTXT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnChooseHeadingBackcolor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChooseHeadingTextcolor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblHeadingCell As System.Windows.Forms.Label
    Friend WithEvents cbHeadingUnderline As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents cbHeadingItalic As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents cbHeadingBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    ''' <summary>
    ''' Like ucCommonOptions, these two fields share their names with their types. That is why the
    ''' declarations spell out the System.Windows.Forms namespace: the type stays unambiguous while
    ''' the bare name refers to the field.
    ''' </summary>
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents lblEntryCell As System.Windows.Forms.Label
    Friend WithEvents clEntrySize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents clEntryFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbFeiertage As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' This is a ButtonSpecAny, not a standalone control. It only appears when it is added to the
    ''' button specs of another Krypton control, and it raises its Click event through this
    ''' WithEvents field.
    ''' </summary>
    Friend WithEvents btnTransparent As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents obYear2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents obYear1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents clYearOther As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents obYearOther As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents obYear3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnChooseEntryBackcolor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChooseEntryTextcolor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cbFerien As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents grpRLDHolidays As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents obGermany As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblCountry As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel


    ''' <summary>
    ''' Dim at class level makes these Private. ThemeMainIdx is a Byte, so it holds 0 to 255, and
    ''' assigning a larger Integer, for example 256, throws OverflowException under default overflow
    ''' checking.
    ''' </summary>
    Dim ThemeMainColor As Integer, ThemeMainIdx As Byte

    ''' <summary>
    ''' The field is Nothing until it is assigned, and Dispose above does not touch it.
    ''' </summary>
    Dim wsPreview As Excel.Worksheet
    ''' <summary>
    ''' The field starts at 0 until it is assigned.
    ''' </summary>
    Dim CurrYear As Integer
    Dim li As KryptonListItem

End Class
