Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents btnChooseColorSoBack As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblSaCell As System.Windows.Forms.Label
    Friend WithEvents btnChooseColorSaBack As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents grpLineSpecialDays As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cbSaBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnChooseColorSaText As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cbSoBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnChooseColorSoText As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cbGradients As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cbMoFrBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnChooseColorMoFrText As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMoFrCell As System.Windows.Forms.Label
    Friend WithEvents btnChooseColorMoFrBack As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPreview As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
