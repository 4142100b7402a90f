Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "Zum automatischen Speichern von My.Settings"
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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property StandardPfad() As String
            Get
                Return CType(Me("StandardPfad"), String)
            End Get
            Set(ByVal value As String)
                Me("StandardPfad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property GruppenNummern_nur_laut_Liste() As Boolean
            Get
                Return CType(Me("GruppenNummern_nur_laut_Liste"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("GruppenNummern_nur_laut_Liste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Pruefung_waehrend_Eingabe() As Boolean
            Get
                Return CType(Me("Pruefung_waehrend_Eingabe"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Pruefung_waehrend_Eingabe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Automatische_Pruefziffer() As Boolean
            Get
                Return CType(Me("Automatische_Pruefziffer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Automatische_Pruefziffer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Enter_loescht_Feld() As Boolean
            Get
                Return CType(Me("Enter_loescht_Feld"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Enter_loescht_Feld") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Automatisch_hinzufuegen() As Boolean
            Get
                Return CType(Me("Automatisch_hinzufuegen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Automatisch_hinzufuegen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Vor_Beenden_Nachfragen() As Boolean
            Get
                Return CType(Me("Vor_Beenden_Nachfragen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Vor_Beenden_Nachfragen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fensterposition() As Global.System.Drawing.Point
            Get
                Return CType(Me("Fensterposition"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("Fensterposition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Prefix_Festsetzen() As Boolean
            Get
                Return CType(Me("Prefix_Festsetzen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Prefix_Festsetzen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("978")> _
        Public Property Standard_Prefix() As String
            Get
                Return CType(Me("Standard_Prefix"), String)
            End Get
            Set(ByVal value As String)
                Me("Standard_Prefix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Gruppennummer_festsetzen() As Boolean
            Get
                Return CType(Me("Gruppennummer_festsetzen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Gruppennummer_festsetzen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property Standard_Gruppennummer() As String
            Get
                Return CType(Me("Standard_Gruppennummer"), String)
            End Get
            Set(ByVal value As String)
                Me("Standard_Gruppennummer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Verlagsnummer_festsetzen() As Boolean
            Get
                Return CType(Me("Verlagsnummer_festsetzen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Verlagsnummer_festsetzen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Standard_Verlagsnummer() As String
            Get
                Return CType(Me("Standard_Verlagsnummer"), String)
            End Get
            Set(ByVal value As String)
                Me("Standard_Verlagsnummer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property EAN_Bild_mit_Xml_speichern() As Boolean
            Get
                Return CType(Me("EAN_Bild_mit_Xml_speichern"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EAN_Bild_mit_Xml_speichern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute(".bmp")> _
        Public Property StandardErweiterung() As String
            Get
                Return CType(Me("StandardErweiterung"), String)
            End Get
            Set(ByVal value As String)
                Me("StandardErweiterung") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.ISBN_Nummer_Projekt.My.MySettings
            Get
                Return Global.ISBN_Nummer_Projekt.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
