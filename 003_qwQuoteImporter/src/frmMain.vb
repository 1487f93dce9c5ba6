''' <summary>
''' Main Form for the Quote Importer
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, any method with a Handles clause naming one
    ''' of them is attached automatically, and assigning a new control to the field moves those
    ''' handlers to the new instance.
    ''' </summary>
    Friend WithEvents btnImportIntoQW As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOpenURL As Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPassword As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel29 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLogin As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel26 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel31 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCiscoDiscountField As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboCiscoDiscountField As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGettingStarted As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDellImporter As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabCisco As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabHP As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabNetFormx As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabTest As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlServiceDuration As System.Windows.Forms.Panel
    Friend WithEvents KryptonLabel32 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboServiceDuration As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkServiceDurationCustomFieldText As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkServiceDuration As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboServiceDurationCustomFieldText As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cboCiscoIncludedItem As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkCiscoIncludedItem As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboCiscoLeadTime As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkCiscoLeadTime As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboCiscoCCW As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkCiscoCCW As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLineNoAttribute As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel33 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHPManufacturer As Krypton.Toolkit.KryptonTextBox

#Region "Fields"
    ''' <summary>
    ''' Until code assigns them, the String fields and the XDocument hold Nothing, so any reader
    ''' must handle Nothing.
    ''' </summary>
    Private _quoteHTML As String
    Private _filePath As String
    Private _folderPath As String
    Private _textString As String
    ''' <summary>
    ''' This Boolean starts as False until code sets it.
    ''' </summary>
    Private canSetText As Boolean
    Private _bgWorkerError As String
    ''' <summary>
    ''' At class level, Dim declares a Private field, so this has the same access as its neighbours.
    ''' </summary>
    Dim _xmlDoc As XDocument
    Private _generatedGuid As String
#End Region

End Class
