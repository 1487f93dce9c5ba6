Partial Class frmMain
    Inherits Krypton.Toolkit.KryptonForm

#Region "Windows Form Designer generated code "


    Friend WithEvents KryptonHeader1 As Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonGroup2 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonHeader4 As Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonLabel6 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGroup2 As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonGroup4 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel16 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel24 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel25 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup3 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel15 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel18 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel20 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel19 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents btnClear As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents cmdStart As Krypton.Toolkit.KryptonButton
    Friend WithEvents chkHidePrice As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel17 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton3 As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton5 As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton4 As Krypton.Toolkit.KryptonButton
    Friend WithEvents chkBlankSubTotalLines As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmdDownloadQuote As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel22 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHPQuote As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel21 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHPEmail As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonHeader5 As Krypton.Toolkit.KryptonHeader
    Friend WithEvents lblDownloadingQuote As Krypton.Toolkit.KryptonLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents radNetFCategoryText As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkNFXCategory As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radNetFPlatformType As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkNFXPlatformType As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonHeader6 As Krypton.Toolkit.KryptonHeader
    Friend WithEvents radNetFModelName As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkNFXModelName As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radNetFProductId As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkNFXProductId As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents radNetFDrawingName As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkNFXDrawingName As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel27 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNetFormXVendor As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel28 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel23 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkMakeGroupMembersCommentLines As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtXML As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnFetchXML As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel30 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGUID As Krypton.Toolkit.KryptonTextBox
#End Region
End Class
