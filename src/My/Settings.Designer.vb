Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.4.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property lastSetting_GardenID() As Integer
            Get
                Return CType(Me("lastSetting_GardenID"),Integer)
            End Get
            Set
                Me("lastSetting_GardenID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property lastSetting_SeasonID() As Integer
            Get
                Return CType(Me("lastSetting_SeasonID"),Integer)
            End Get
            Set
                Me("lastSetting_SeasonID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property lastSetting_ClimateID() As Integer
            Get
                Return CType(Me("lastSetting_ClimateID"),Integer)
            End Get
            Set
                Me("lastSetting_ClimateID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.10")>  _
        Public Property prefCultivationBackup() As Decimal
            Get
                Return CType(Me("prefCultivationBackup"),Decimal)
            End Get
            Set
                Me("prefCultivationBackup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmPlantsBook_mnuTreeViewSortBySupplier_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuTreeViewSortBySupplier_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuTreeViewSortBySupplier_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmPlantsBook_mnuTreeViewSortByPlantsClasses_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuTreeViewSortByPlantsClasses_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuTreeViewSortByPlantsClasses_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmPlantsBook_mnuTreeViewSortByPlantsTypes_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuTreeViewSortByPlantsTypes_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuTreeViewSortByPlantsTypes_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmBoard_mnuDisplayBedLabel_Checked() As Boolean
            Get
                Return CType(Me("frmBoard_mnuDisplayBedLabel_Checked"),Boolean)
            End Get
            Set
                Me("frmBoard_mnuDisplayBedLabel_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmBoard_mnuDisplayPlannedOptions_Checked() As Boolean
            Get
                Return CType(Me("frmBoard_mnuDisplayPlannedOptions_Checked"),Boolean)
            End Get
            Set
                Me("frmBoard_mnuDisplayPlannedOptions_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmBoard_mnuDisplayDrawAllCultivations_Checked() As Boolean
            Get
                Return CType(Me("frmBoard_mnuDisplayDrawAllCultivations_Checked"),Boolean)
            End Get
            Set
                Me("frmBoard_mnuDisplayDrawAllCultivations_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmBoard_mnuDisplayShowDistances_Checked() As Boolean
            Get
                Return CType(Me("frmBoard_mnuDisplayShowDistances_Checked"),Boolean)
            End Get
            Set
                Me("frmBoard_mnuDisplayShowDistances_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmBoard_mnuDisplayPlannedOptionsStatus_Checked() As Boolean
            Get
                Return CType(Me("frmBoard_mnuDisplayPlannedOptionsStatus_Checked"),Boolean)
            End Get
            Set
                Me("frmBoard_mnuDisplayPlannedOptionsStatus_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmPlantsBook_mnuShowInStockOnly_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuShowInStockOnly_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuShowInStockOnly_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmPlantsBook_mnuPlantsUnselectedInGrey_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuPlantsUnselectedInGrey_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuPlantsUnselectedInGrey_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property lastSetting_AreaID() As Integer
            Get
                Return CType(Me("lastSetting_AreaID"),Integer)
            End Get
            Set
                Me("lastSetting_AreaID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmPlantsBook_mnuShowNotArchivedOnly_Checked() As Boolean
            Get
                Return CType(Me("frmPlantsBook_mnuShowNotArchivedOnly_Checked"),Boolean)
            End Get
            Set
                Me("frmPlantsBook_mnuShowNotArchivedOnly_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.garnorel.example/sow_users/")>  _
        Public ReadOnly Property serverUsersURL() As String
            Get
                Return CType(Me("serverUsersURL"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("www.appserver.example")>  _
        Public ReadOnly Property serverPingHost() As String
            Get
                Return CType(Me("serverPingHost"),String)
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
        Friend ReadOnly Property Settings() As Global.Sow.My.MySettings
            Get
                Return Global.Sow.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
