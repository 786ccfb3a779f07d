Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TP62.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property clock__pencil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("clock--pencil", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cross", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Daten ähnelt.
        '''</summary>
        Friend ReadOnly Property Daten() As String
            Get
                Return ResourceManager.GetString("Daten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property de() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("de", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property de_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("de_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property downLoad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("downLoad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property en() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("en", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property en_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("en_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property es() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("es", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property es_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("es_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Bez ähnelt.
        '''</summary>
        Friend ReadOnly Property ExcelSpaltenKopf_Bez() As String
            Get
                Return ResourceManager.GetString("ExcelSpaltenKopf_Bez", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datum ähnelt.
        '''</summary>
        Friend ReadOnly Property ExcelSpaltenKopf_Datum() As String
            Get
                Return ResourceManager.GetString("ExcelSpaltenKopf_Datum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hyg (°C) ähnelt.
        '''</summary>
        Friend ReadOnly Property ExcelSpaltenKopf_Hyg() As String
            Get
                Return ResourceManager.GetString("ExcelSpaltenKopf_Hyg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Uhrzeit ähnelt.
        '''</summary>
        Friend ReadOnly Property ExcelSpaltenKopf_Uhrzeit() As String
            Get
                Return ResourceManager.GetString("ExcelSpaltenKopf_Uhrzeit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fr_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fr_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die HygMarkeAusdruck: {0} ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_AusdruckHygMarke1() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_AusdruckHygMarke1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die                       : {0} ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_AusdruckHygMarke2() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_AusdruckHygMarke2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Name                  : {0} ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_AusdruckName() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_AusdruckName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Zeit                  : {0} ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_AusdruckZeit() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_AusdruckZeit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einstellungen nicht gespeichert! ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_EinstAbbruchCaption() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_EinstAbbruchCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Die Einstellungen wurden verändert, jedoch nicht gespeichert.
        '''Ihre Änderungen gehen unweigerlich verloren..
        '''
        '''Sollen die Einstellungen verworfen werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_EinstAbbruchText() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_EinstAbbruchText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die TP62 neu starten ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_NeuStartCaption() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_NeuStartCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Um die Einstellungen wirksam werden zu lassen,
        '''muss das Programmm TP62 neu gestartet werden.
        '''
        '''Soll dies jetzt erledigt werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_NeuStartText() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_NeuStartText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Sprachumstellung? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_SprachumstellungWarnCaption() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_SprachumstellungWarnCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Die Sprache wurde umgestellt, aber noch nicht übernommen! ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_SprachumstellungWarnung1() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_SprachumstellungWarnung1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Um die neue Sprache übernehmen zu können, müssen Sie die Einstellungen speichern ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrund_SprachumstellungWarnung2() As String
            Get
                Return ResourceManager.GetString("frmHintergrund_SprachumstellungWarnung2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Protokoll-Ausdruck ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrundAusdruck() As String
            Get
                Return ResourceManager.GetString("frmHintergrundAusdruck", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Beenden ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrundBeendenCaption() As String
            Get
                Return ResourceManager.GetString("frmHintergrundBeendenCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Wollen Sie noch die aktuellen Daten speichern? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrundBeendenText() As String
            Get
                Return ResourceManager.GetString("frmHintergrundBeendenText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Dateiname für Grafikausdruck ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrundInputDateinameCaption() As String
            Get
                Return ResourceManager.GetString("frmHintergrundInputDateinameCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Bitte geben Sie den Dateinamen für den Grafikwerte Export ein. ähnelt.
        '''</summary>
        Friend ReadOnly Property frmHintergrundInputDateinameText() As String
            Get
                Return ResourceManager.GetString("frmHintergrundInputDateinameText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Abbrechen der Einstellungen? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_AbbrechenWarnungCaption() As String
            Get
                Return ResourceManager.GetString("frmSetup_AbbrechenWarnungCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Die Einstellungen wurden geändert, die Änderungen aber nicht gesichert ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_AbbrechenWarnungText1() As String
            Get
                Return ResourceManager.GetString("frmSetup_AbbrechenWarnungText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Sollen die Einstellungen tatsächlich verworfen werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_AbbrechenWarnungText2() As String
            Get
                Return ResourceManager.GetString("frmSetup_AbbrechenWarnungText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Der Drucker ist eingeschaltet und eine Datenübertragung von dem TP62 Gerät ist gestartet ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_AutoInterfaceFrage1() As String
            Get
                Return ResourceManager.GetString("frmSetup_AutoInterfaceFrage1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Soll jetzt automatisch die benötigte Schnittstelle ermittelt werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_AutoInterfaceFrage2() As String
            Get
                Return ResourceManager.GetString("frmSetup_AutoInterfaceFrage2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Abbrechen ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_btnAbbrechen() As String
            Get
                Return ResourceManager.GetString("frmSetup_btnAbbrechen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Pfad &amp;ändern ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_btnPfadÄndernText() As String
            Get
                Return ResourceManager.GetString("frmSetup_btnPfadÄndernText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einstellungen &amp;Übernehmen ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_btnSpeichern() As String
            Get
                Return ResourceManager.GetString("frmSetup_btnSpeichern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die COM&amp;-Schnittstelle: ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_cboComPortText() As String
            Get
                Return ResourceManager.GetString("frmSetup_cboComPortText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Anzahl H&amp;ygienemarken ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_chkAnzHygMarkeText() As String
            Get
                Return ResourceManager.GetString("frmSetup_chkAnzHygMarkeText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die AutomatischeSchnittstelle ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_chkAutoInterface() As String
            Get
                Return ResourceManager.GetString("frmSetup_chkAutoInterface", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Anzeige im Protokoll ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_grpHygMarke() As String
            Get
                Return ResourceManager.GetString("frmSetup_grpHygMarke", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Stan&amp;darddrucker: ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_lblDrucker() As String
            Get
                Return ResourceManager.GetString("frmSetup_lblDrucker", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hygienemarkentemperatur in °C ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_lblHygTemperatur() As String
            Get
                Return ResourceManager.GetString("frmSetup_lblHygTemperatur", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Schnittstelle ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_lblSchnittStelle() As String
            Get
                Return ResourceManager.GetString("frmSetup_lblSchnittStelle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Standard-Speicher-Pfad ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_lblSpeicherPfad() As String
            Get
                Return ResourceManager.GetString("frmSetup_lblSpeicherPfad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einstellungen? ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_TPNichtGefundenCaption() As String
            Get
                Return ResourceManager.GetString("frmSetup_TPNichtGefundenCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Es ist derzeit kein TP62 an die Schnittstelle angeschlossen!
        '''Es werden die Standardeinstellungen angezeigt.
        '''
        '''Bitte kontrollieren Sie die Kabelverbindung und speichern Sie die Einstellungen, 
        '''ansonsten werden die Daten nicht richtig ausgelesen ähnelt.
        '''</summary>
        Friend ReadOnly Property frmSetup_TPNichtGefundenText() As String
            Get
                Return ResourceManager.GetString("frmSetup_TPNichtGefundenText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Lesen ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_btnLesen() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_btnLesen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Es wird eine Schnittelleninitialisierung ausgeführt. ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblBitteWarten1() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblBitteWarten1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Bitte warten! ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblBitteWarten2() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblBitteWarten2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datum ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblDatum() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblDatum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hygienemarke ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblHygMarke() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblHygMarke", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Name: ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblName() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Es wurden noch keine Daten eingelesen! ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblNoData() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblNoData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die TP ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblTP() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblTP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Zeit ähnelt.
        '''</summary>
        Friend ReadOnly Property frmÜbersicht_lblZeit() As String
            Get
                Return ResourceManager.GetString("frmÜbersicht_lblZeit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gear", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Com-Port-Problem ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_COMPortProblemCaption() As String
            Get
                Return ResourceManager.GetString("globAnFrage_COMPortProblemCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Über die Serielle Schntittstelle ist kein Gerät erreichbar.
        '''Die aktuell eingestellte Schnittstelle: ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_COMPortProblemText1() As String
            Get
                Return ResourceManager.GetString("globAnFrage_COMPortProblemText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Sollen die Einstellungen automatisch nachgestellt werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_COMPortProblemText2() As String
            Get
                Return ResourceManager.GetString("globAnFrage_COMPortProblemText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hinweis, nach der automatischen Umstellung den Benutzereinstellungs-Dialog mit &quot;Einstellungen Speichern&quot; beenden. ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_COMPortProblemText3() As String
            Get
                Return ResourceManager.GetString("globAnFrage_COMPortProblemText3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Serielle Verbindung nicht Möglich ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_KeineDatenanCOMCaption() As String
            Get
                Return ResourceManager.GetString("globAnFrage_KeineDatenanCOMCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Serielle Verbindung nicht möglich!
        '''Das Datenkabel scheint nicht angeschlossen zu sein ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_KeineDatenanCOMText1() As String
            Get
                Return ResourceManager.GetString("globAnFrage_KeineDatenanCOMText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Aktuell eingestellte COM-Parameter: ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_KeineDatenanCOMText2() As String
            Get
                Return ResourceManager.GetString("globAnFrage_KeineDatenanCOMText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Verbindung erneut Aufbauen? ähnelt.
        '''</summary>
        Friend ReadOnly Property globAnFrage_KeineDatenanCOMText3() As String
            Get
                Return ResourceManager.GetString("globAnFrage_KeineDatenanCOMText3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei nicht vorhanden! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDateiLaden_DateiNichtVorhandenCaption() As String
            Get
                Return ResourceManager.GetString("globDateiLaden_DateiNichtVorhandenCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Ausgewählte Datei kann nicht geöffnet werden.
        '''Der Datei fehlt eine der 2 Dateien: 
        '''[dateiname].mdb 	Contains user data
        '''[dateiname].xml 	Contains file description ähnelt.
        '''</summary>
        Friend ReadOnly Property globDateiLaden_DateiNichtVorhandenText1() As String
            Get
                Return ResourceManager.GetString("globDateiLaden_DateiNichtVorhandenText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Bei gleichem Speichernamen werden beide Dateien überschrieben! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDateiLaden_DateiNichtVorhandenText2() As String
            Get
                Return ResourceManager.GetString("globDateiLaden_DateiNichtVorhandenText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einlesen aus dem Gerät... ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLesen_SpeicherLeerCaption() As String
            Get
                Return ResourceManager.GetString("globDatenLesen_SpeicherLeerCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Der Gerätespeicher ist leer! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLesen_SpeicherLeerText() As String
            Get
                Return ResourceManager.GetString("globDatenLesen_SpeicherLeerText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Daten Löschen? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLöschen_AbFrageCaption() As String
            Get
                Return ResourceManager.GetString("globDatenLöschen_AbFrageCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Wirklich alle Daten aus dem Gerät löschen? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLöschen_AbFrageText1() As String
            Get
                Return ResourceManager.GetString("globDatenLöschen_AbFrageText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Sollen die Daten jetzt gelöscht werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLöschen_AbFrageText2() As String
            Get
                Return ResourceManager.GetString("globDatenLöschen_AbFrageText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Löschen Bestätigt? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLöschen_LöschBestCaption() As String
            Get
                Return ResourceManager.GetString("globDatenLöschen_LöschBestCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Alle Daten wurden aus dem TP62 gelöscht ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenLöschen_LöschBestText() As String
            Get
                Return ResourceManager.GetString("globDatenLöschen_LöschBestText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Name der Daten-Datei? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_dateiNameCaption() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_dateiNameCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Bitte geben Sie den Dateinamen ein ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_dateiNameText() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_dateiNameText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Überschreiben der Daten-Datei? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_DateiVorhandenCaption() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_DateiVorhandenCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Es existiert bereits eine Datei mit dem Namen: ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_DateiVorhandenText1() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_DateiVorhandenText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Soll die Datei überschrieben werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_DateiVorhandenText2() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_DateiVorhandenText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Dabei wird die gewünschte Datei entfernt und neu angelegt! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_DateiVorhandenText3() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_DateiVorhandenText3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei speichern ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_ErfolgreichCaption() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_ErfolgreichCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Die Daten wurden erfolgreich gespeichert! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_ErfolgreichText1() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_ErfolgreichText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Dateiname: ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_ErfolgreichText2() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_ErfolgreichText2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei im Ordner:		 ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_ErfolgreichText3() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_ErfolgreichText3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Dateiname! ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_KeinDateiNameCaption() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_KeinDateiNameCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Kein Dateiname vorgegeben... ähnelt.
        '''</summary>
        Friend ReadOnly Property globDatenSpeichern_KeinDateiNameText() As String
            Get
                Return ResourceManager.GetString("globDatenSpeichern_KeinDateiNameText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Daten löschen? ähnelt.
        '''</summary>
        Friend ReadOnly Property globlöscheTabelle_DatenSpeichernCaption() As String
            Get
                Return ResourceManager.GetString("globlöscheTabelle_DatenSpeichernCaption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Soll die Übersicht und somit die Daten wirklich gelöscht werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property globlöscheTabelle_DatenSpeichernText() As String
            Get
                Return ResourceManager.GetString("globlöscheTabelle_DatenSpeichernText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Haken() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Haken", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property it() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("it", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property it_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("it_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Datei ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDatei() As String
            Get
                Return ResourceManager.GetString("mnuDatei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die 	&amp;Beenden ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiBeenden() As String
            Get
                Return ResourceManager.GetString("mnuDateiBeenden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Drucken... ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiDrucken() As String
            Get
                Return ResourceManager.GetString("mnuDateiDrucken", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die New ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiNeu() As String
            Get
                Return ResourceManager.GetString("mnuDateiNeu", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Open ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiÖffnen() As String
            Get
                Return ResourceManager.GetString("mnuDateiÖffnen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Speichern ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiSpeichern() As String
            Get
                Return ResourceManager.GetString("mnuDateiSpeichern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Save ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuDateiSpeichernUnter() As String
            Get
                Return ResourceManager.GetString("mnuDateiSpeichernUnter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die E&amp;xtras ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuExtras() As String
            Get
                Return ResourceManager.GetString("mnuExtras", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Daten &amp;auslesen ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuExtrasDatenAuslesen() As String
            Get
                Return ResourceManager.GetString("mnuExtrasDatenAuslesen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Daten Löschen ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuExtrasDatenLöschen() As String
            Get
                Return ResourceManager.GetString("mnuExtrasDatenLöschen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einstellungen ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuExtrasOptionen() As String
            Get
                Return ResourceManager.GetString("mnuExtrasOptionen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Uhr &amp;stellen ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuExtrasUhrStellen() As String
            Get
                Return ResourceManager.GetString("mnuExtrasUhrStellen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die He&amp;lp ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuHilfe() As String
            Get
                Return ResourceManager.GetString("mnuHilfe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Index ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuHilfeIndex() As String
            Get
                Return ResourceManager.GetString("mnuHilfeIndex", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die I&amp;nfo ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuHilfeInfo() As String
            Get
                Return ResourceManager.GetString("mnuHilfeInfo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Inhalt ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuHilfeInhalt() As String
            Get
                Return ResourceManager.GetString("mnuHilfeInhalt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Suchen ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuHilfeSuchen() As String
            Get
                Return ResourceManager.GetString("mnuHilfeSuchen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Language ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSprache() As String
            Get
                Return ResourceManager.GetString("mnuSprache", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die &amp;Deutsch ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSpracheDe() As String
            Get
                Return ResourceManager.GetString("mnuSpracheDe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die E&amp;nglisch ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSpracheEn() As String
            Get
                Return ResourceManager.GetString("mnuSpracheEn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die S&amp;panisch ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSpracheEs() As String
            Get
                Return ResourceManager.GetString("mnuSpracheEs", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Fr&amp;anzösisch ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSpracheFr() As String
            Get
                Return ResourceManager.GetString("mnuSpracheFr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die I&amp;talienisch ähnelt.
        '''</summary>
        Friend ReadOnly Property mnuSpracheIt() As String
            Get
                Return ResourceManager.GetString("mnuSpracheIt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Friend ReadOnly Property PRESDNTN() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("PRESDNTN", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Change Language ähnelt.
        '''</summary>
        Friend ReadOnly Property SprachUmstFrage_C() As String
            Get
                Return ResourceManager.GetString("SprachUmstFrage_C", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Ein Neustart mit der &quot;Einstellungen Speichern&quot; ist erforderlich. ähnelt.
        '''</summary>
        Friend ReadOnly Property SprachUmstFrage_T1() As String
            Get
                Return ResourceManager.GetString("SprachUmstFrage_T1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Soll jetzt TP62 neu gestartet werden? ähnelt.
        '''</summary>
        Friend ReadOnly Property SprachUmstFrage_T2() As String
            Get
                Return ResourceManager.GetString("SprachUmstFrage_T2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datenbestand &quot;löschen&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmDeleteTTT() As String
            Get
                Return ResourceManager.GetString("tsmDeleteTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Ausdruck &quot;Drucken&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmnuDruckenTTT() As String
            Get
                Return ResourceManager.GetString("tsmnuDruckenTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hilfe &quot;Index&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmnuHilfeTTT() As String
            Get
                Return ResourceManager.GetString("tsmnuHilfeTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei &quot;Neu&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmnuNeuTTT() As String
            Get
                Return ResourceManager.GetString("tsmnuNeuTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei &quot;Öffnen&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmnuÖffnenTTT() As String
            Get
                Return ResourceManager.GetString("tsmnuÖffnenTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Datei &quot;Speichern&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmnuSpeichernTTT() As String
            Get
                Return ResourceManager.GetString("tsmnuSpeichernTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Optionen ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmOptionenTTT() As String
            Get
                Return ResourceManager.GetString("tsmOptionenTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Auslesen von TP62 ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmReadTTT() As String
            Get
                Return ResourceManager.GetString("tsmReadTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Uhrzeit stellen ähnelt.
        '''</summary>
        Friend ReadOnly Property tsmSetTTT() As String
            Get
                Return ResourceManager.GetString("tsmSetTTT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property UE_Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UE_Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
