' Declares the main window as a designer-generated partial Windows Forms class. It holds the
' controls for a direct command window, a block of contact-detail labels, toolbar and menu items,
' a sensor address selector, three timers and a serial port, along with the form-wide state
' fields. The controls are Friend WithEvents, so handlers bound with Handles clauses stay attached
' only while the field keeps the same instance. The state fields rely on default initialisation:
' Booleans start False, Integers 0 and object references Nothing. The exceptions are the two
' command lists and the write permission flag, which are set at construction.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Hauptformular
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each direct-window setting is declared as a pair, a caption label and a matching
    ''' _Befehlssyntax label, so adding a setting means adding both fields.
    ''' </summary>
    Friend WithEvents lbl_Direktfenster_Sendezeit As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Sendezeit_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Einrastzähler As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Einrastzähler_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Austastzähler As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Austastzähler_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_OverrangeAustastung As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_OverrangeAustastung_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_SpezielleFunktion As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_SpezielleFunktion_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Steigungsabgleich As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Steigungsabgleich_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Offsetabgleich As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Offsetabgleich_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Holdbetrieb As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Holdbetrieb_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_Direktfenster_Konfiguration_ausgeben_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Versionsnummer_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_TemperaturregisterAusgeben_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_SpeichernDerEinstellung_Befehlssyntax As System.Windows.Forms.Label
    ''' <summary>
    ''' The context help area is built from a label, a RichTextBox and a FlowLayoutPanel; unlike the
    ''' plain labels above, the RichTextBox can show formatted text.
    ''' </summary>
    Friend WithEvents lbl_Direktfenster_Kontexthilfe As System.Windows.Forms.Label
    Friend WithEvents rtb_Direktfenster_Kontexthilfe As System.Windows.Forms.RichTextBox
    Friend WithEvents flp_Direktfenster_Kontexthilfe As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_Direktfenster_Moderegister As System.Windows.Forms.Label
    Friend WithEvents lbl_Direktfenster_Moderegister_Befehlssyntax As System.Windows.Forms.Label
    Friend WithEvents lblAnwendername As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderstraße As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderOrt As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderland As System.Windows.Forms.Label
    Friend WithEvents lblAnwendertelefonnummerBeschriftung As System.Windows.Forms.Label
    Friend WithEvents lblAnwendertelefonnummer As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderfaxnummerBeschriftung As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderfaxnummer As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderEmailBeschriftung As System.Windows.Forms.Label
    Friend WithEvents lblAnwenderinternetBeschriftung As System.Windows.Forms.Label
    ''' <summary>
    ''' The email and internet entries are LinkLabel rather than Label, so they raise LinkClicked
    ''' when the user clicks them.
    ''' </summary>
    Friend WithEvents lblAnwenderemail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAnwenderinternet As System.Windows.Forms.LinkLabel
    Friend WithEvents tsmi_SensoradressierungÄndern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_Autoentfernung As System.Windows.Forms.ToolStripButton
    Friend WithEvents nud_Sensoradresse As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' These are System.Windows.Forms.Timer instances, whose Tick event runs on the UI thread, so
    ''' their handlers may update controls directly.
    ''' </summary>
    Friend WithEvents timSchreibenInArbeitsspeicherDesSensorsWiederErlauben As System.Windows.Forms.Timer
    Friend WithEvents tim_ProgrammierenErlauben As System.Windows.Forms.Timer
    Friend WithEvents tim_ProgrammierenErlauben2 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

#Region "Definition von Variablen der Formularklasse"

    Private ProgrammGeladen As Boolean 'Wenn das Programm ganz startet und Daten geladen werden müssen, um
    'z.B. die automatischen Messungen (Messwerte angezeigt und später Graph angezeigt) von der seriellen
    'Schnittstelle aufzuzeichnen
    Private code As Byte
    ''' <summary>
    ''' Stays Nothing until assigned; calling GetEncoding on an EncodingInfo yields the matching
    ''' Encoding object.
    ''' </summary>
    Private ei As System.Text.EncodingInfo
    ''' <summary>
    ''' WithEvents lets methods handle the port's events through Handles clauses; SerialPort raises
    ''' DataReceived on a secondary thread, so a handler must marshal back with Invoke before
    ''' touching any control.
    ''' </summary>
    Friend WithEvents sp As System.IO.Ports.SerialPort
    Private Sensor_suchen As frm_Sensor_suchen
    Private Offlinebetrieb_Entfernung As Integer 'Wird beim Öffnen einer Datei festgelegt
    Private Offlinebetrieb_Autoentfernung_aufsteigend As Boolean
    'Weitere Variablen:
    Private Token As Boolean
    Private aktuelle_Anzahl_Messwerte As Integer
    Private sw_Messwerte As IO.StreamWriter 'Damit die Messwerte gleich gespeichert werden, ohne auf
    'Phasendifferenz achten zu müssen, was im Nachhinein schwierig ist
    Private ist_Realzeitmodus As Boolean
    ''' <summary>
    ''' Starts False, so no changes go to the sensor until some code sets it.
    ''' </summary>
    Private ÄnderungenAnSensorSenden As Boolean
    ''' <summary>
    ''' Width and position are kept from before maximising; Point is a structure, so the position
    ''' starts at (0,0) rather than Nothing and cannot be tested for being unset.
    ''' </summary>
    Private FensterbreiteVorMaximieren As Integer
    Private FensterpositionVorMaximieren As Point

    Private WurdeWasEmpfangen As Boolean

    ''' <summary>
    ''' Holds the last 500 lines of the direct window when its output is trimmed.
    ''' </summary>
    Private pufferarray(499) As String

    ''' <summary>
    ''' Stays Nothing until a frm_BitteWarten is assigned, so each use must follow the creation of
    ''' the instance.
    ''' </summary>
    Private BitteWartenHauptformularweit As frm_BitteWarten

    Private voriger_Messwert As Integer 'Wird verwendet, wenn ausgewählt wurde, dass der Analogausgang lebend sein
    'soll

    Private DarfInSensorGeschriebenWerden As Boolean = True 'Um besser zu entscheiden, was als Offlinemanipulation
    'kategorisiert werden soll und was nicht. Was nicht als Offlinemanipulation kategorisiert werden soll,
    'wird direkt in den Sensor geschrieben.

    Private Befehlsliste As New List(Of String)
    ''' <summary>
    ''' Both command lists are created empty when the form is constructed, so Add and Count work on
    ''' them without a Nothing check.
    ''' </summary>
    Private Befehlsbuchstaben As New List(Of Char)


    ''' <summary>
    ''' Starts False, so the form begins in the not-sending state.
    ''' </summary>
    Private IstGeradeAmSenden As Boolean

#End Region

End Class
