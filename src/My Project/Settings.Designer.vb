Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")> _
        Public Property CellSizeX() As Integer
            Get
                Return CType(Me("CellSizeX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CellSizeX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")> _
        Public Property CellSizeY() As Integer
            Get
                Return CType(Me("CellSizeY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CellSizeY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowSpInfo() As Boolean
            Get
                Return CType(Me("ShowSpInfo"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowSpInfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowCentroid() As Boolean
            Get
                Return CType(Me("ShowCentroid"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowCentroid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property CentroidWidth() As Integer
            Get
                Return CType(Me("CentroidWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CentroidWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Fuchsia")> _
        Public Property CentroidColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CentroidColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CentroidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowRadLines() As Boolean
            Get
                Return CType(Me("ShowRadLines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowRadLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property RadialLineWidth() As Integer
            Get
                Return CType(Me("RadialLineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RadialLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Purple")> _
        Public Property RadialLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RadialLineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("RadialLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowPointNum() As Boolean
            Get
                Return CType(Me("ShowPointNum"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowPointNum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property PointNumberWidth() As Integer
            Get
                Return CType(Me("PointNumberWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PointNumberWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property PointNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PointNumberColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("PointNumberColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ColorDynamic() As Boolean
            Get
                Return CType(Me("ColorDynamic"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ColorDynamic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property OutlineWidth() As Integer
            Get
                Return CType(Me("OutlineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OutlineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("255, 128, 255")> _
        Public Property OutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("OutlineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("OutlineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property BgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BgColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("BgColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ShapePolygon() As Boolean
            Get
                Return CType(Me("ShapePolygon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShapePolygon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PointOutline() As Boolean
            Get
                Return CType(Me("PointOutline"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PointOutline") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PointOutlineWidth() As Integer
            Get
                Return CType(Me("PointOutlineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PointOutlineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 128, 255")> _
        Public Property PointOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PointOutlineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("PointOutlineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MaxLine() As Boolean
            Get
                Return CType(Me("MaxLine"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MaxLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property MaxLineWidth() As Integer
            Get
                Return CType(Me("MaxLineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 128, 255")> _
        Public Property MaxLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MaxLineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("MaxLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MinLine() As Boolean
            Get
                Return CType(Me("MinLine"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MinLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property MinLineWidth() As Integer
            Get
                Return CType(Me("MinLineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property MinLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MinLineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("MinLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WidestLine() As Boolean
            Get
                Return CType(Me("WidestLine"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WidestLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property WidestLineWidth() As Integer
            Get
                Return CType(Me("WidestLineWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WidestLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property WidestLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("WidestLineColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("WidestLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TrackLines() As Boolean
            Get
                Return CType(Me("TrackLines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TrackLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property TrackLinesWidth() As Integer
            Get
                Return CType(Me("TrackLinesWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TrackLinesWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")> _
        Public Property TrackLinesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TrackLinesColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("TrackLinesColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1-10")> _
        Public Property TrackLinesRange() As String
            Get
                Return CType(Me("TrackLinesRange"), String)
            End Get
            Set(ByVal value As String)
                Me("TrackLinesRange") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ConvertCartesToComp() As Boolean
            Get
                Return CType(Me("ConvertCartesToComp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ConvertCartesToComp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property TextColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TextColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("TextColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("15")> _
        Public Property TextSize() As Integer
            Get
                Return CType(Me("TextSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TextSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FunShowOriginalShape() As Boolean
            Get
                Return CType(Me("FunShowOriginalShape"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FunShowOriginalShape") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property SuperImpRefColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("SuperImpRefColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("SuperImpRefColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property SuperImpShapeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("SuperImpShapeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("SuperImpShapeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property SuperImpBgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("SuperImpBgColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("SuperImpBgColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property GeoAlgPointWidth() As Integer
            Get
                Return CType(Me("GeoAlgPointWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GeoAlgPointWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property GeoAlgBgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GeoAlgBgColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("GeoAlgBgColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 128, 255")> _
        Public Property GeoAlgForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GeoAlgForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("GeoAlgForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property GeoAlgNumIndex() As Integer
            Get
                Return CType(Me("GeoAlgNumIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GeoAlgNumIndex") = value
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
        Friend ReadOnly Property Settings() As Global.GMTP.My.MySettings
            Get
                Return Global.GMTP.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
