Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dell")>  _
        Public Property VendorName() As String
            Get
                Return CType(Me("VendorName"),String)
            End Get
            Set
                Me("VendorName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolQuoteNumberField() As Boolean
            Get
                Return CType(Me("boolQuoteNumberField"),Boolean)
            End Get
            Set
                Me("boolQuoteNumberField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property QuoteNumberField() As String
            Get
                Return CType(Me("QuoteNumberField"),String)
            End Get
            Set
                Me("QuoteNumberField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolRemovePartNumber() As Boolean
            Get
                Return CType(Me("boolRemovePartNumber"),Boolean)
            End Get
            Set
                Me("boolRemovePartNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolPartNumberInVendorField() As Boolean
            Get
                Return CType(Me("boolPartNumberInVendorField"),Boolean)
            End Get
            Set
                Me("boolPartNumberInVendorField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolPartNumberInManufacturerField() As Boolean
            Get
                Return CType(Me("boolPartNumberInManufacturerField"),Boolean)
            End Get
            Set
                Me("boolPartNumberInManufacturerField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCategoryDescriptionStart() As Boolean
            Get
                Return CType(Me("boolCategoryDescriptionStart"),Boolean)
            End Get
            Set
                Me("boolCategoryDescriptionStart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCategoryDescriptionField() As Boolean
            Get
                Return CType(Me("boolCategoryDescriptionField"),Boolean)
            End Get
            Set
                Me("boolCategoryDescriptionField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CategoryDescriptionField() As String
            Get
                Return CType(Me("CategoryDescriptionField"),String)
            End Get
            Set
                Me("CategoryDescriptionField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCreateAsGroup() As Boolean
            Get
                Return CType(Me("boolCreateAsGroup"),Boolean)
            End Get
            Set
                Me("boolCreateAsGroup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolPrintMembers() As Boolean
            Get
                Return CType(Me("boolPrintMembers"),Boolean)
            End Get
            Set
                Me("boolPrintMembers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolSingleLineItem() As Boolean
            Get
                Return CType(Me("boolSingleLineItem"),Boolean)
            End Get
            Set
                Me("boolSingleLineItem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolDescriptiveText() As Boolean
            Get
                Return CType(Me("boolDescriptiveText"),Boolean)
            End Get
            Set
                Me("boolDescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DescriptiveText() As String
            Get
                Return CType(Me("DescriptiveText"),String)
            End Get
            Set
                Me("DescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Cisco")>  _
        Public Property CiscoVendorName() As String
            Get
                Return CType(Me("CiscoVendorName"),String)
            End Get
            Set
                Me("CiscoVendorName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoQuoteNumberField() As Boolean
            Get
                Return CType(Me("boolCiscoQuoteNumberField"),Boolean)
            End Get
            Set
                Me("boolCiscoQuoteNumberField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoQuoteNumberField() As String
            Get
                Return CType(Me("CiscoQuoteNumberField"),String)
            End Get
            Set
                Me("CiscoQuoteNumberField") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoDescriptiveText() As Boolean
            Get
                Return CType(Me("boolCiscoDescriptiveText"),Boolean)
            End Get
            Set
                Me("boolCiscoDescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoDescriptiveText() As String
            Get
                Return CType(Me("CiscoDescriptiveText"),String)
            End Get
            Set
                Me("CiscoDescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ExitOnImport() As Boolean
            Get
                Return CType(Me("ExitOnImport"),Boolean)
            End Get
            Set
                Me("ExitOnImport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StayOnTop() As Boolean
            Get
                Return CType(Me("StayOnTop"),Boolean)
            End Get
            Set
                Me("StayOnTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoSiteText() As Boolean
            Get
                Return CType(Me("boolCiscoSiteText"),Boolean)
            End Get
            Set
                Me("boolCiscoSiteText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoSectionText() As Boolean
            Get
                Return CType(Me("boolCiscoSectionText"),Boolean)
            End Get
            Set
                Me("boolCiscoSectionText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoPromoDateText() As Boolean
            Get
                Return CType(Me("boolCiscoPromoDateText"),Boolean)
            End Get
            Set
                Me("boolCiscoPromoDateText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoSiteText() As String
            Get
                Return CType(Me("CiscoSiteText"),String)
            End Get
            Set
                Me("CiscoSiteText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoSectionText() As String
            Get
                Return CType(Me("CiscoSectionText"),String)
            End Get
            Set
                Me("CiscoSectionText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoPromoDateText() As String
            Get
                Return CType(Me("CiscoPromoDateText"),String)
            End Get
            Set
                Me("CiscoPromoDateText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoIncludePictures() As Boolean
            Get
                Return CType(Me("boolCiscoIncludePictures"),Boolean)
            End Get
            Set
                Me("boolCiscoIncludePictures") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolDellIncludePictures() As Boolean
            Get
                Return CType(Me("boolDellIncludePictures"),Boolean)
            End Get
            Set
                Me("boolDellIncludePictures") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("HP")>  _
        Public Property HPVendorName() As String
            Get
                Return CType(Me("HPVendorName"),String)
            End Get
            Set
                Me("HPVendorName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolHPDescriptiveText() As Boolean
            Get
                Return CType(Me("boolHPDescriptiveText"),Boolean)
            End Get
            Set
                Me("boolHPDescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HPDescriptiveText() As String
            Get
                Return CType(Me("HPDescriptiveText"),String)
            End Get
            Set
                Me("HPDescriptiveText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolHPClassText() As Boolean
            Get
                Return CType(Me("boolHPClassText"),Boolean)
            End Get
            Set
                Me("boolHPClassText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HPClassText() As String
            Get
                Return CType(Me("HPClassText"),String)
            End Get
            Set
                Me("HPClassText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CiscoHidePrice() As Boolean
            Get
                Return CType(Me("CiscoHidePrice"),Boolean)
            End Get
            Set
                Me("CiscoHidePrice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CiscoBlankSubLines() As Boolean
            Get
                Return CType(Me("CiscoBlankSubLines"),Boolean)
            End Get
            Set
                Me("CiscoBlankSubLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HPEmail() As String
            Get
                Return CType(Me("HPEmail"),String)
            End Get
            Set
                Me("HPEmail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolNFXProductId() As Boolean
            Get
                Return CType(Me("boolNFXProductId"),Boolean)
            End Get
            Set
                Me("boolNFXProductId") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolNFXModelName() As Boolean
            Get
                Return CType(Me("boolNFXModelName"),Boolean)
            End Get
            Set
                Me("boolNFXModelName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolNFXDrawingName() As Boolean
            Get
                Return CType(Me("boolNFXDrawingName"),Boolean)
            End Get
            Set
                Me("boolNFXDrawingName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolNFXPlatformType() As Boolean
            Get
                Return CType(Me("boolNFXPlatformType"),Boolean)
            End Get
            Set
                Me("boolNFXPlatformType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolNFXCategory() As Boolean
            Get
                Return CType(Me("boolNFXCategory"),Boolean)
            End Get
            Set
                Me("boolNFXCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NFXProductId() As String
            Get
                Return CType(Me("NFXProductId"),String)
            End Get
            Set
                Me("NFXProductId") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NFXModelName() As String
            Get
                Return CType(Me("NFXModelName"),String)
            End Get
            Set
                Me("NFXModelName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NFXDrawingName() As String
            Get
                Return CType(Me("NFXDrawingName"),String)
            End Get
            Set
                Me("NFXDrawingName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NFXPlatformType() As String
            Get
                Return CType(Me("NFXPlatformType"),String)
            End Get
            Set
                Me("NFXPlatformType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NFXCategory() As String
            Get
                Return CType(Me("NFXCategory"),String)
            End Get
            Set
                Me("NFXCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolMakeGroupMembersCommentLines() As Boolean
            Get
                Return CType(Me("boolMakeGroupMembersCommentLines"),Boolean)
            End Get
            Set
                Me("boolMakeGroupMembersCommentLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoDiscount() As Boolean
            Get
                Return CType(Me("boolCiscoDiscount"),Boolean)
            End Get
            Set
                Me("boolCiscoDiscount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoDiscountText() As String
            Get
                Return CType(Me("CiscoDiscountText"),String)
            End Get
            Set
                Me("CiscoDiscountText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoServiceDurationCustomText() As Boolean
            Get
                Return CType(Me("boolCiscoServiceDurationCustomText"),Boolean)
            End Get
            Set
                Me("boolCiscoServiceDurationCustomText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoServiceDurationCustomText() As String
            Get
                Return CType(Me("CiscoServiceDurationCustomText"),String)
            End Get
            Set
                Me("CiscoServiceDurationCustomText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property boolCiscoServiceDuration() As Boolean
            Get
                Return CType(Me("boolCiscoServiceDuration"),Boolean)
            End Get
            Set
                Me("boolCiscoServiceDuration") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoServiceDuration() As String
            Get
                Return CType(Me("CiscoServiceDuration"),String)
            End Get
            Set
                Me("CiscoServiceDuration") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoLeadTime() As Boolean
            Get
                Return CType(Me("boolCiscoLeadTime"),Boolean)
            End Get
            Set
                Me("boolCiscoLeadTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoLeadTimeText() As String
            Get
                Return CType(Me("CiscoLeadTimeText"),String)
            End Get
            Set
                Me("CiscoLeadTimeText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoIncludedItem() As Boolean
            Get
                Return CType(Me("boolCiscoIncludedItem"),Boolean)
            End Get
            Set
                Me("boolCiscoIncludedItem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoIncludedItemText() As String
            Get
                Return CType(Me("CiscoIncludedItemText"),String)
            End Get
            Set
                Me("CiscoIncludedItemText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolCiscoCCW() As Boolean
            Get
                Return CType(Me("boolCiscoCCW"),Boolean)
            End Get
            Set
                Me("boolCiscoCCW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CiscoCCWText() As String
            Get
                Return CType(Me("CiscoCCWText"),String)
            End Get
            Set
                Me("CiscoCCWText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property boolLineNoAttribute() As Boolean
            Get
                Return CType(Me("boolLineNoAttribute"),Boolean)
            End Get
            Set
                Me("boolLineNoAttribute") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SettingsUpdated() As Boolean
            Get
                Return CType(Me("SettingsUpdated"),Boolean)
            End Get
            Set
                Me("SettingsUpdated") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hewlett Packard Enterprise")>  _
        Public Property HPManufacturerName() As String
            Get
                Return CType(Me("HPManufacturerName"),String)
            End Get
            Set
                Me("HPManufacturerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.importhub.example/live/Request.aspx")>  _
        Public ReadOnly Property ContentServerURL() As String
            Get
                Return CType(Me("ContentServerURL"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.qwQuoteImporter.My.MySettings
            Get
                Return Global.qwQuoteImporter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
