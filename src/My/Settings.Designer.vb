Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings 自動保存機能"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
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

        ' Mono writes a setting still at its default as an empty value, which a string setting
        ' reads back as whitespace. Re-assigning every value makes each one serialize.
        Protected Overrides Sub OnSettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs)
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property UpgradeRequired() As Boolean
            Get
                Return CType(Me("UpgradeRequired"), Boolean)
            End Get
            Set
                Me("UpgradeRequired") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LastLocation() As Boolean
            Get
                Return CType(Me("LastLocation"), Boolean)
            End Get
            Set
                Me("LastLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property LastLocationX() As Integer
            Get
                Return CType(Me("LastLocationX"), Integer)
            End Get
            Set
                Me("LastLocationX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property LastLocationY() As Integer
            Get
                Return CType(Me("LastLocationY"), Integer)
            End Get
            Set
                Me("LastLocationY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastTargetFolder() As String
            Get
                Return CType(Me("LastTargetFolder"), String)
            End Get
            Set
                Me("LastTargetFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListItemSize() As Boolean
            Get
                Return CType(Me("ListItemSize"), Boolean)
            End Get
            Set
                Me("ListItemSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemAttribute() As Boolean
            Get
                Return CType(Me("ListItemAttribute"), Boolean)
            End Get
            Set
                Me("ListItemAttribute") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemCreateDate() As Boolean
            Get
                Return CType(Me("ListItemCreateDate"), Boolean)
            End Get
            Set
                Me("ListItemCreateDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemCreateTime() As Boolean
            Get
                Return CType(Me("ListItemCreateTime"), Boolean)
            End Get
            Set
                Me("ListItemCreateTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListItemUpdateDate() As Boolean
            Get
                Return CType(Me("ListItemUpdateDate"), Boolean)
            End Get
            Set
                Me("ListItemUpdateDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListItemUpdateTime() As Boolean
            Get
                Return CType(Me("ListItemUpdateTime"), Boolean)
            End Get
            Set
                Me("ListItemUpdateTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemDimension() As Boolean
            Get
                Return CType(Me("ListItemDimension"), Boolean)
            End Get
            Set
                Me("ListItemDimension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemFileVersion() As Boolean
            Get
                Return CType(Me("ListItemFileVersion"), Boolean)
            End Get
            Set
                Me("ListItemFileVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemMD5() As Boolean
            Get
                Return CType(Me("ListItemMD5"), Boolean)
            End Get
            Set
                Me("ListItemMD5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemSHA1() As Boolean
            Get
                Return CType(Me("ListItemSHA1"), Boolean)
            End Get
            Set
                Me("ListItemSHA1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListItemSHA256() As Boolean
            Get
                Return CType(Me("ListItemSHA256"), Boolean)
            End Get
            Set
                Me("ListItemSHA256") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListOrderFileName() As Boolean
            Get
                Return CType(Me("ListOrderFileName"), Boolean)
            End Get
            Set
                Me("ListOrderFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOrderExtension() As Boolean
            Get
                Return CType(Me("ListOrderExtension"), Boolean)
            End Get
            Set
                Me("ListOrderExtension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOrderSize() As Boolean
            Get
                Return CType(Me("ListOrderSize"), Boolean)
            End Get
            Set
                Me("ListOrderSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOrderCreateDate() As Boolean
            Get
                Return CType(Me("ListOrderCreateDate"), Boolean)
            End Get
            Set
                Me("ListOrderCreateDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOrderUpdateDate() As Boolean
            Get
                Return CType(Me("ListOrderUpdateDate"), Boolean)
            End Get
            Set
                Me("ListOrderUpdateDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListOrderAscending() As Boolean
            Get
                Return CType(Me("ListOrderAscending"), Boolean)
            End Get
            Set
                Me("ListOrderAscending") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOrderDescending() As Boolean
            Get
                Return CType(Me("ListOrderDescending"), Boolean)
            End Get
            Set
                Me("ListOrderDescending") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListOrderCaseInsensitive() As Boolean
            Get
                Return CType(Me("ListOrderCaseInsensitive"), Boolean)
            End Get
            Set
                Me("ListOrderCaseInsensitive") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("78")> _
        Public Property ListFormatMaxColumn() As Integer
            Get
                Return CType(Me("ListFormatMaxColumn"), Integer)
            End Get
            Set
                Me("ListFormatMaxColumn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ListFormatMergin() As Integer
            Get
                Return CType(Me("ListFormatMergin"), Integer)
            End Get
            Set
                Me("ListFormatMergin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListFormatBorderHalf() As Boolean
            Get
                Return CType(Me("ListFormatBorderHalf"), Boolean)
            End Get
            Set
                Me("ListFormatBorderHalf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListFormatBorderFull() As Boolean
            Get
                Return CType(Me("ListFormatBorderFull"), Boolean)
            End Get
            Set
                Me("ListFormatBorderFull") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListFormatDisplayNormalSize() As Boolean
            Get
                Return CType(Me("ListFormatDisplayNormalSize"), Boolean)
            End Get
            Set
                Me("ListFormatDisplayNormalSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListFormatDisplayCompactSize() As Boolean
            Get
                Return CType(Me("ListFormatDisplayCompactSize"), Boolean)
            End Get
            Set
                Me("ListFormatDisplayCompactSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("9")> _
        Public Property ListFormatSizeColumns() As Integer
            Get
                Return CType(Me("ListFormatSizeColumns"), Integer)
            End Get
            Set
                Me("ListFormatSizeColumns") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListFormatStyle1() As Boolean
            Get
                Return CType(Me("ListFormatStyle1"), Boolean)
            End Get
            Set
                Me("ListFormatStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListFormatStyle2() As Boolean
            Get
                Return CType(Me("ListFormatStyle2"), Boolean)
            End Get
            Set
                Me("ListFormatStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListFormatStyle3() As Boolean
            Get
                Return CType(Me("ListFormatStyle3"), Boolean)
            End Get
            Set
                Me("ListFormatStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListFormatStyle4() As Boolean
            Get
                Return CType(Me("ListFormatStyle4"), Boolean)
            End Get
            Set
                Me("ListFormatStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("|&nbsp;&nbsp;")> _
        Public Property ListFormatBorderHalfVertical() As String
            Get
                Return CType(Me("ListFormatBorderHalfVertical"), String)
            End Get
            Set
                Me("ListFormatBorderHalfVertical") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("&nbsp;&nbsp;&nbsp;")> _
        Public Property ListFormatBorderHalfSpace() As String
            Get
                Return CType(Me("ListFormatBorderHalfSpace"), String)
            End Get
            Set
                Me("ListFormatBorderHalfSpace") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("|-&nbsp;")> _
        Public Property ListFormatBorderHalfBranch() As String
            Get
                Return CType(Me("ListFormatBorderHalfBranch"), String)
            End Get
            Set
                Me("ListFormatBorderHalfBranch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-")> _
        Public Property ListFormatBorderHalfBorder() As String
            Get
                Return CType(Me("ListFormatBorderHalfBorder"), String)
            End Get
            Set
                Me("ListFormatBorderHalfBorder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("+-&nbsp;")> _
        Public Property ListFormatBorderHalfTip() As String
            Get
                Return CType(Me("ListFormatBorderHalfTip"), String)
            End Get
            Set
                Me("ListFormatBorderHalfTip") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("│&nbsp;")> _
        Public Property ListFormatBorderFullVertical() As String
            Get
                Return CType(Me("ListFormatBorderFullVertical"), String)
            End Get
            Set
                Me("ListFormatBorderFullVertical") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("&nbsp;&nbsp;&nbsp;")> _
        Public Property ListFormatBorderFullSpace() As String
            Get
                Return CType(Me("ListFormatBorderFullSpace"), String)
            End Get
            Set
                Me("ListFormatBorderFullSpace") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("├&nbsp;")> _
        Public Property ListFormatBorderFullBranch() As String
            Get
                Return CType(Me("ListFormatBorderFullBranch"), String)
            End Get
            Set
                Me("ListFormatBorderFullBranch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("─")> _
        Public Property ListFormatBorderFullBorder() As String
            Get
                Return CType(Me("ListFormatBorderFullBorder"), String)
            End Get
            Set
                Me("ListFormatBorderFullBorder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("└&nbsp;")> _
        Public Property ListFormatBorderFullTip() As String
            Get
                Return CType(Me("ListFormatBorderFullTip"), String)
            End Get
            Set
                Me("ListFormatBorderFullTip") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListOutputText() As Boolean
            Get
                Return CType(Me("ListOutputText"), Boolean)
            End Get
            Set
                Me("ListOutputText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOutputCsv() As Boolean
            Get
                Return CType(Me("ListOutputCsv"), Boolean)
            End Get
            Set
                Me("ListOutputCsv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOutputHtml() As Boolean
            Get
                Return CType(Me("ListOutputHtml"), Boolean)
            End Get
            Set
                Me("ListOutputHtml") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard.html")> _
        Public Property ListOutputHtmlStyle() As String
            Get
                Return CType(Me("ListOutputHtmlStyle"), String)
            End Get
            Set
                Me("ListOutputHtmlStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOutputHtmlLinkFolder() As Boolean
            Get
                Return CType(Me("ListOutputHtmlLinkFolder"), Boolean)
            End Get
            Set
                Me("ListOutputHtmlLinkFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListOutputHtmlLinkFile() As Boolean
            Get
                Return CType(Me("ListOutputHtmlLinkFile"), Boolean)
            End Get
            Set
                Me("ListOutputHtmlLinkFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListOutputHtmlLinkAbsoluteURL() As Boolean
            Get
                Return CType(Me("ListOutputHtmlLinkAbsoluteURL"), Boolean)
            End Get
            Set
                Me("ListOutputHtmlLinkAbsoluteURL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListHtmlOutput() As Boolean
            Get
                Return CType(Me("ListHtmlOutput"), Boolean)
            End Get
            Set
                Me("ListHtmlOutput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard.html")> _
        Public Property ListHtmlOutputStyle() As String
            Get
                Return CType(Me("ListHtmlOutputStyle"), String)
            End Get
            Set
                Me("ListHtmlOutputStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ListHtmlOutputLinkFolder() As Boolean
            Get
                Return CType(Me("ListHtmlOutputLinkFolder"), Boolean)
            End Get
            Set
                Me("ListHtmlOutputLinkFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ListHtmlOutputLinkFile() As Boolean
            Get
                Return CType(Me("ListHtmlOutputLinkFile"), Boolean)
            End Get
            Set
                Me("ListHtmlOutputLinkFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IncludeHidden() As Boolean
            Get
                Return CType(Me("IncludeHidden"), Boolean)
            End Get
            Set
                Me("IncludeHidden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property CheckAllSubFolder() As Boolean
            Get
                Return CType(Me("CheckAllSubFolder"), Boolean)
            End Get
            Set
                Me("CheckAllSubFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property HierarchyLimit() As Integer
            Get
                Return CType(Me("HierarchyLimit"), Integer)
            End Get
            Set
                Me("HierarchyLimit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property EnableFileFilter() As Boolean
            Get
                Return CType(Me("EnableFileFilter"), Boolean)
            End Get
            Set
                Me("EnableFileFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OpenResult() As Boolean
            Get
                Return CType(Me("OpenResult"), Boolean)
            End Get
            Set
                Me("OpenResult") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property FolderInfoDimensionIndex() As Integer
            Get
                Return CType(Me("FolderInfoDimensionIndex"), Integer)
            End Get
            Set
                Me("FolderInfoDimensionIndex") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.WinTree.NET.My.MySettings
            Get
                Return Global.WinTree.NET.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
