Partial Class frmMain
    Inherits Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As Krypton.Toolkit.KryptonManager

    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents KryptonLabel4 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkIdentifierToDescription As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ChkRemoveDellPartFromDescription As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPartInManufacturer As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPartInVendor As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkItemIdentifierinQWField As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCloseAfterImport As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDellQuoteNumber As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtVendor As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboDellQuoteNumber As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cboIdentifier As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonHeaderGroup1 As Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonHeaderGroup2 As Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonPanel1 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel2 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkStayOnTop As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnOpenFile As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPaste As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonGroup1 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents chkPrintGroupMembers As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPlaceDescriptiveText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radCustomMemo As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents radGroup As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents radSingleLineItem As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGroup1 As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents txtHTML As System.Windows.Forms.WebBrowser
    Friend WithEvents picQW As System.Windows.Forms.PictureBox
    Friend WithEvents linkQuoteWerks As Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCiscoQuoteNumber As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboCiscoQuoteNumber As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtCiscoVendor As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents radCustomCiscoSection As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkPlaceCiscoSectionText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radCustomCiscoSite As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkPlaceCiscoSiteText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radPromoDateCisco As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkPlaceCiscoPromoDateText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeCiscoPictures As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents radHPClassText As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkHPClassText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkHPDescriptionText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radHPDescriptionText As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel11 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHPVendor As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkDellIncludePictures As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel9 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonHeader3 As Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader2 As Krypton.Toolkit.KryptonHeader
End Class
