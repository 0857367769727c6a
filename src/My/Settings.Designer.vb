Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funktion zum automatischen Speichern von My.Settings"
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
         Global.System.Configuration.DefaultSettingValueAttribute("Arial Narrow, 27.75pt, style=Bold")>  _
        Public Property Font() As Global.System.Drawing.Font
            Get
                Return CType(Me("Font"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Font") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterfirma")>  _
        Public Property Firma() As String
            Get
                Return CType(Me("Firma"),String)
            End Get
            Set
                Me("Firma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorname Nachname")>  _
        Public Property Name() As String
            Get
                Return CType(Me("Name"),String)
            End Get
            Set
                Me("Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Firmenleiter")>  _
        Public Property Zusatz() As String
            Get
                Return CType(Me("Zusatz"),String)
            End Get
            Set
                Me("Zusatz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterstraße")>  _
        Public Property Straße() As String
            Get
                Return CType(Me("Straße"),String)
            End Get
            Set
                Me("Straße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12345 Musterort")>  _
        Public Property Ort() As String
            Get
                Return CType(Me("Ort"),String)
            End Get
            Set
                Me("Ort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Telefon 0123/456789")>  _
        Public Property Telefon() As String
            Get
                Return CType(Me("Telefon"),String)
            End Get
            Set
                Me("Telefon") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mobil: 0123/4567890")>  _
        Public Property Mobil() As String
            Get
                Return CType(Me("Mobil"),String)
            End Get
            Set
                Me("Mobil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fax: 0123/4567890")>  _
        Public Property Fax() As String
            Get
                Return CType(Me("Fax"),String)
            End Get
            Set
                Me("Fax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("E-Mail: Mustermann@muster.de")>  _
        Public Property Mail() As String
            Get
                Return CType(Me("Mail"),String)
            End Get
            Set
                Me("Mail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Web: www.musterseite.example")>  _
        Public Property Homepage() As String
            Get
                Return CType(Me("Homepage"),String)
            End Get
            Set
                Me("Homepage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("210")>  _
        Public Property Breite() As Single
            Get
                Return CType(Me("Breite"),Single)
            End Get
            Set
                Me("Breite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("297")>  _
        Public Property Höhe() As Single
            Get
                Return CType(Me("Höhe"),Single)
            End Get
            Set
                Me("Höhe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Textausrichtung() As Integer
            Get
                Return CType(Me("Textausrichtung"),Integer)
            End Get
            Set
                Me("Textausrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Textfarbe2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Textfarbe2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Textfarbe2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Hintergrundfarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("Hintergrundfarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Hintergrundfarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Musterrand() As Single
            Get
                Return CType(Me("Musterrand"),Single)
            End Get
            Set
                Me("Musterrand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 6.75pt")>  _
        Public Property FontKlein() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontKlein"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontKlein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Schnittmarken() As Boolean
            Get
                Return CType(Me("Schnittmarken"),Boolean)
            End Get
            Set
                Me("Schnittmarken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckAusgleichX() As Single
            Get
                Return CType(Me("DruckAusgleichX"),Single)
            End Get
            Set
                Me("DruckAusgleichX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckAusgleichY() As Single
            Get
                Return CType(Me("DruckAusgleichY"),Single)
            End Get
            Set
                Me("DruckAusgleichY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MusterBild() As Integer
            Get
                Return CType(Me("MusterBild"),Integer)
            End Get
            Set
                Me("MusterBild") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MusterSchnitt() As Integer
            Get
                Return CType(Me("MusterSchnitt"),Integer)
            End Get
            Set
                Me("MusterSchnitt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MusterHelligkeit() As Single
            Get
                Return CType(Me("MusterHelligkeit"),Single)
            End Get
            Set
                Me("MusterHelligkeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Bildpfad() As String
            Get
                Return CType(Me("Bildpfad"),String)
            End Get
            Set
                Me("Bildpfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property Bildgröße() As Single
            Get
                Return CType(Me("Bildgröße"),Single)
            End Get
            Set
                Me("Bildgröße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Key() As String
            Get
                Return CType(Me("Key"),String)
            End Get
            Set
                Me("Key") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Code() As String
            Get
                Return CType(Me("Code"),String)
            End Get
            Set
                Me("Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MusterTransparenz() As Single
            Get
                Return CType(Me("MusterTransparenz"),Single)
            End Get
            Set
                Me("MusterTransparenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property TextausrichtungUnten() As Integer
            Get
                Return CType(Me("TextausrichtungUnten"),Integer)
            End Get
            Set
                Me("TextausrichtungUnten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Steuernr. 1234567890")>  _
        Public Property Steuernummer() As String
            Get
                Return CType(Me("Steuernummer"),String)
            End Get
            Set
                Me("Steuernummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UId 1234567890")>  _
        Public Property UId() As String
            Get
                Return CType(Me("UId"),String)
            End Get
            Set
                Me("UId") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges1() As String
            Get
                Return CType(Me("Sonstiges1"),String)
            End Get
            Set
                Me("Sonstiges1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Meine Bank")>  _
        Public Property Bankverbindung() As String
            Get
                Return CType(Me("Bankverbindung"),String)
            End Get
            Set
                Me("Bankverbindung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kontonr. 1234567890")>  _
        Public Property Kontonummer() As String
            Get
                Return CType(Me("Kontonummer"),String)
            End Get
            Set
                Me("Kontonummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BLZ 1234567890")>  _
        Public Property Bankleitzahl() As String
            Get
                Return CType(Me("Bankleitzahl"),String)
            End Get
            Set
                Me("Bankleitzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Iban 123467890")>  _
        Public Property Iban() As String
            Get
                Return CType(Me("Iban"),String)
            End Get
            Set
                Me("Iban") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Swift 1234567890")>  _
        Public Property Swift() As String
            Get
                Return CType(Me("Swift"),String)
            End Get
            Set
                Me("Swift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LinieOben() As Boolean
            Get
                Return CType(Me("LinieOben"),Boolean)
            End Get
            Set
                Me("LinieOben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LinieUnten() As Boolean
            Get
                Return CType(Me("LinieUnten"),Boolean)
            End Get
            Set
                Me("LinieUnten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property SeiteRandOben() As Single
            Get
                Return CType(Me("SeiteRandOben"),Single)
            End Get
            Set
                Me("SeiteRandOben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property SeiteRandRechts() As Single
            Get
                Return CType(Me("SeiteRandRechts"),Single)
            End Get
            Set
                Me("SeiteRandRechts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property SeiteRandLinks() As Single
            Get
                Return CType(Me("SeiteRandLinks"),Single)
            End Get
            Set
                Me("SeiteRandLinks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property SeiteRandUnten() As Single
            Get
                Return CType(Me("SeiteRandUnten"),Single)
            End Get
            Set
                Me("SeiteRandUnten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MusterrandAktiv() As Boolean
            Get
                Return CType(Me("MusterrandAktiv"),Boolean)
            End Get
            Set
                Me("MusterrandAktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Hallo #Anrede #Nachname aus #Ort" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Ich wünsche Ihnen viel Spaß mit dem Testen des Programms SYDENOR-Fixbrief. " & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Viel Erfolg" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"mit freundlichen Grüßen" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Max Mustermann")>  _
        Public Property Brieftext() As String
            Get
                Return CType(Me("Brieftext"),String)
            End Get
            Set
                Me("Brieftext") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 9.75pt")>  _
        Public Property Brieffont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Brieffont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Brieffont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BrieffontFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("BrieffontFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BrieffontFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 8.25pt")>  _
        Public Property FontAdresse() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontAdresse"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontAdresse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 5.25pt")>  _
        Public Property FontAdresseKlein() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontAdresseKlein"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontAdresseKlein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterfirma")>  _
        Public Property AdrFirma() As String
            Get
                Return CType(Me("AdrFirma"),String)
            End Get
            Set
                Me("AdrFirma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mustermann")>  _
        Public Property AdrName() As String
            Get
                Return CType(Me("AdrName"),String)
            End Get
            Set
                Me("AdrName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abt. Muster")>  _
        Public Property AdrPosition() As String
            Get
                Return CType(Me("AdrPosition"),String)
            End Get
            Set
                Me("AdrPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Postfach 1234")>  _
        Public Property AdrPostfach() As String
            Get
                Return CType(Me("AdrPostfach"),String)
            End Get
            Set
                Me("AdrPostfach") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterstraße 1")>  _
        Public Property AdrStraße() As String
            Get
                Return CType(Me("AdrStraße"),String)
            End Get
            Set
                Me("AdrStraße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterstadt")>  _
        Public Property AdrOrt() As String
            Get
                Return CType(Me("AdrOrt"),String)
            End Get
            Set
                Me("AdrOrt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TabSelect() As Integer
            Get
                Return CType(Me("TabSelect"),Integer)
            End Get
            Set
                Me("TabSelect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontAdresseFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontAdresseFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontAdresseFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontAdresseKleinFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontAdresseKleinFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontAdresseKleinFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterstadt, #Datum")>  _
        Public Property Briefdatumstext() As String
            Get
                Return CType(Me("Briefdatumstext"),String)
            End Get
            Set
                Me("Briefdatumstext") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4.03")>  _
        Public ReadOnly Property Programmversion() As String
            Get
                Return CType(Me("Programmversion"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SYDENOR-Fixbrief")>  _
        Public ReadOnly Property Programmname() As String
            Get
                Return CType(Me("Programmname"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("352")>  _
        Public Property Mustermax() As Integer
            Get
                Return CType(Me("Mustermax"),Integer)
            End Get
            Set
                Me("Mustermax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BildTransparent() As Boolean
            Get
                Return CType(Me("BildTransparent"),Boolean)
            End Get
            Set
                Me("BildTransparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("19,90")>  _
        Public Property Preis() As String
            Get
                Return CType(Me("Preis"),String)
            End Get
            Set
                Me("Preis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MusterFarbverschiebung() As Single
            Get
                Return CType(Me("MusterFarbverschiebung"),Single)
            End Get
            Set
                Me("MusterFarbverschiebung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Hintergrundart() As Integer
            Get
                Return CType(Me("Hintergrundart"),Integer)
            End Get
            Set
                Me("Hintergrundart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HintergrundFile() As String
            Get
                Return CType(Me("HintergrundFile"),String)
            End Get
            Set
                Me("HintergrundFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HintergrundFarbüberlaufRichtung() As Integer
            Get
                Return CType(Me("HintergrundFarbüberlaufRichtung"),Integer)
            End Get
            Set
                Me("HintergrundFarbüberlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property HintergrundFarbüberlauf() As Global.System.Drawing.Color
            Get
                Return CType(Me("HintergrundFarbüberlauf"),Global.System.Drawing.Color)
            End Get
            Set
                Me("HintergrundFarbüberlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MusterFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("MusterFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MusterFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Musterart() As Integer
            Get
                Return CType(Me("Musterart"),Integer)
            End Get
            Set
                Me("Musterart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MusterFarbüberlauf() As Global.System.Drawing.Color
            Get
                Return CType(Me("MusterFarbüberlauf"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MusterFarbüberlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MusterFarbüberlaufrichtung() As Integer
            Get
                Return CType(Me("MusterFarbüberlaufrichtung"),Integer)
            End Get
            Set
                Me("MusterFarbüberlaufrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MusterFile() As String
            Get
                Return CType(Me("MusterFile"),String)
            End Get
            Set
                Me("MusterFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFarbverlauf() As Boolean
            Get
                Return CType(Me("FontFarbverlauf"),Boolean)
            End Get
            Set
                Me("FontFarbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontFarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontFarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontSchatten() As Boolean
            Get
                Return CType(Me("FontSchatten"),Boolean)
            End Get
            Set
                Me("FontSchatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontSchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontSchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontSchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontSchattenRichtung() As Integer
            Get
                Return CType(Me("FontSchattenRichtung"),Integer)
            End Get
            Set
                Me("FontSchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontSchattenStärke() As Single
            Get
                Return CType(Me("FontSchattenStärke"),Single)
            End Get
            Set
                Me("FontSchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 14.25pt, style=Bold")>  _
        Public Property FontName() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontName"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 11.25pt, style=Bold")>  _
        Public Property FontAbsender() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontAbsender"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontAbsender") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 9.75pt")>  _
        Public Property FontAbsenderKlein() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontAbsenderKlein"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontAbsenderKlein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9.75pt")>  _
        Public Property FontDatum() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontDatum"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontDatum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property FontKonto() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontKonto"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontKonto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeAbsender() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeAbsender"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeAbsender") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeAbsenderKlein() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeAbsenderKlein"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeAbsenderKlein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeDatum() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeDatum"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeDatum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeKonto() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeKonto"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeKonto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeName() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeName"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LinieAbsender() As Boolean
            Get
                Return CType(Me("LinieAbsender"),Boolean)
            End Get
            Set
                Me("LinieAbsender") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property SeiteRandText() As Single
            Get
                Return CType(Me("SeiteRandText"),Single)
            End Get
            Set
                Me("SeiteRandText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Programmstart() As Integer
            Get
                Return CType(Me("Programmstart"),Integer)
            End Get
            Set
                Me("Programmstart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DialogMeinung() As Boolean
            Get
                Return CType(Me("DialogMeinung"),Boolean)
            End Get
            Set
                Me("DialogMeinung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Betrifft: Programm SYDENOR-Fixbrief")>  _
        Public Property Betreff() As String
            Get
                Return CType(Me("Betreff"),String)
            End Get
            Set
                Me("Betreff") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BildPositionManuell() As Boolean
            Get
                Return CType(Me("BildPositionManuell"),Boolean)
            End Get
            Set
                Me("BildPositionManuell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property BildPositionLeft() As Single
            Get
                Return CType(Me("BildPositionLeft"),Single)
            End Get
            Set
                Me("BildPositionLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property BildPositionTop() As Single
            Get
                Return CType(Me("BildPositionTop"),Single)
            End Get
            Set
                Me("BildPositionTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Verzeichnis() As String
            Get
                Return CType(Me("Verzeichnis"),String)
            End Get
            Set
                Me("Verzeichnis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12345")>  _
        Public Property AdrPLZ() As String
            Get
                Return CType(Me("AdrPLZ"),String)
            End Get
            Set
                Me("AdrPLZ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hans")>  _
        Public Property AdrVorname() As String
            Get
                Return CType(Me("AdrVorname"),String)
            End Get
            Set
                Me("AdrVorname") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Herr")>  _
        Public Property AdrAnrede() As String
            Get
                Return CType(Me("AdrAnrede"),String)
            End Get
            Set
                Me("AdrAnrede") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Privat")>  _
        Public Property AdrKategorie() As String
            Get
                Return CType(Me("AdrKategorie"),String)
            End Get
            Set
                Me("AdrKategorie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("D")>  _
        Public Property AdrLand() As String
            Get
                Return CType(Me("AdrLand"),String)
            End Get
            Set
                Me("AdrLand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DateiAdressen() As String
            Get
                Return CType(Me("DateiAdressen"),String)
            End Get
            Set
                Me("DateiAdressen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sehr geehrte Damen und Herren" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"mit freundlichen Grüßen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))>  _
        Public Property Vorlage1() As String
            Get
                Return CType(Me("Vorlage1"),String)
            End Get
            Set
                Me("Vorlage1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sehr geehrte(r) #Anrede #Nachname"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"mit freundlichen Grüßen")>  _
        Public Property Vorlage2() As String
            Get
                Return CType(Me("Vorlage2"),String)
            End Get
            Set
                Me("Vorlage2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallo #Vorname"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Viele Grüße")>  _
        Public Property Vorlage3() As String
            Get
                Return CType(Me("Vorlage3"),String)
            End Get
            Set
                Me("Vorlage3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage4() As String
            Get
                Return CType(Me("Vorlage4"),String)
            End Get
            Set
                Me("Vorlage4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage5() As String
            Get
                Return CType(Me("Vorlage5"),String)
            End Get
            Set
                Me("Vorlage5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage6() As String
            Get
                Return CType(Me("Vorlage6"),String)
            End Get
            Set
                Me("Vorlage6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage7() As String
            Get
                Return CType(Me("Vorlage7"),String)
            End Get
            Set
                Me("Vorlage7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage8() As String
            Get
                Return CType(Me("Vorlage8"),String)
            End Get
            Set
                Me("Vorlage8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage9() As String
            Get
                Return CType(Me("Vorlage9"),String)
            End Get
            Set
                Me("Vorlage9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Vorlage10() As String
            Get
                Return CType(Me("Vorlage10"),String)
            End Get
            Set
                Me("Vorlage10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8pt")>  _
        Public Property FontArtikel() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontArtikel"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontArtikel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8pt, style=Bold")>  _
        Public Property FontArtikelüberschrift() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontArtikelüberschrift"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontArtikelüberschrift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 24pt, style=Bold")>  _
        Public Property FontRechnung() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontRechnung"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontRechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeArtikel() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeArtikel"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeArtikel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeArtikelüberschrift() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeArtikelüberschrift"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeArtikelüberschrift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbeRechnung() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbeRechnung"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbeRechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ProgrammStartAnzahl() As Integer
            Get
                Return CType(Me("ProgrammStartAnzahl"),Integer)
            End Get
            Set
                Me("ProgrammStartAnzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NichtGezahlt() As Boolean
            Get
                Return CType(Me("NichtGezahlt"),Boolean)
            End Get
            Set
                Me("NichtGezahlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UpdateVorhanden() As String
            Get
                Return CType(Me("UpdateVorhanden"),String)
            End Get
            Set
                Me("UpdateVorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UpdatePfad() As String
            Get
                Return CType(Me("UpdatePfad"),String)
            End Get
            Set
                Me("UpdatePfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UpdateZähler() As Integer
            Get
                Return CType(Me("UpdateZähler"),Integer)
            End Get
            Set
                Me("UpdateZähler") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckStart() As Integer
            Get
                Return CType(Me("DruckStart"),Integer)
            End Get
            Set
                Me("DruckStart") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SelviNo.My.MySettings
            Get
                Return Global.SelviNo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
