' Holds the program's shared constant data in one module. It covers German labels for each card,
' I2C and measurement function, multi-line help texts, a small table of projectile names with
' matching integers, the EEPROM address and write delay, and the component values for the
' transistor test. A Module's public members are reachable project-wide without qualification, so
' forms read these values directly by name. The two arrays are ordinary fields rather than
' constants.
Imports System.IO
Imports System.Threading.Thread


Module Declarations


    ' -- Funktionsnamen PICMax-Software
    ' --------------------------------------------------------------------------------
    Public Const SDCARDINIT As String = "SD-Karte initialisieren"
    ''' <summary>
    ''' Each SD function label here has a help text below whose name adds HELP, for example
    ''' SDCLUSTLESEN and SDCLUSTLESENHELP, so a new function needs both constants.
    ''' </summary>
    Public Const SDFILESLESEN As String = "SD-Files auslesen"
    Public Const SDCLUSTLESEN As String = "SD-Cluster lesen"
    Public Const SDCLUSTSCHREIB As String = "SD-Cluster schreiben"
    Public Const SDCSDREGLES As String = "CSD-Register lesen"

    ''' <summary>
    ''' Help texts are constant expressions: &amp; joins literals and vbCrLf at compile time, so
    ''' each one shows as several lines and can still be declared Const.
    ''' </summary>
    Public Const SDCARDINITHELP As String = _
    "Initialisiert die SD-Karte." & vbCrLf & _
    "Nach Ausführen sollte die PICMax-LED 2 mal blinken." & vbCrLf & _
    "Bleibt sie nach 2. Blinken an, hängt die Initialisierung." & vbCrLf & _
    "Blinkt sie 3 mal ist Init fehlgeschlagen"

    Public Const SDFILESLESENHELP As String = _
    "Liest die SD-Karte aus." & vbCrLf & _
    "Erzeugt pro File auf der SD-Karte ein File auf dem Rechner" & vbCrLf & _
    "(Dateiname_1.dat, Dateiname_2.dat,...)" & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Gewünschten Rumpf-Dateinamen angeben" & vbCrLf & _
    "- Ausführen"

    Public Const SDCLUSTLESENHELP As String = _
    "Liest einen 512-Byte Cluster von der SD-Karte aus." & vbCrLf & _
    "Erzeugt ein File auf dem Rechner" & vbCrLf & _
    "mit dem angegebenen Dateinamen" & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Gewünschten Dateinamen angeben" & vbCrLf & _
    "- Zu lesende Cluster-Nummer angeben" & vbCrLf & _
    "- Ausführen"

    ''' <summary>
    ''' Writing pairs with SDCLUSTLESEN: the 512-byte file made by reading cluster n can be given
    ''' back as the source to rewrite cluster n, since only its first 512 bytes are taken.
    ''' </summary>
    Public Const SDCLUSTSCHREIBHELP As String = _
    "Beschreibt einen 512-Byte Cluster auf der SD-Karte." & vbCrLf & _
    "Liest dazu die ersten 512 Byte aus einem File" & vbCrLf & _
    "mit dem angegebenen Dateinamen" & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Dateinamen der Quelle angeben (muss existieren!)" & vbCrLf & _
    "- Zu beschreibende Cluster-Nummer angeben" & vbCrLf & _
    "- Ausführen"

    Public Const SDCSDREGLESHELP As String = _
    "Liest das CSD-Register der SD-Karte aus." & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Gewünschten Dateinamen angeben" & vbCrLf & _
    "- Ausführen"

    ''' <summary>
    ''' I2C transfers come in two sizes. Single bytes use an address byte plus a control byte.
    ''' 256-byte clusters use the address byte alone, half the 512-byte SD cluster.
    ''' </summary>
    Public Const I2CBYTEREAD As String = "I2C Byte lesen"
    Public Const I2CBYTESCHREIB As String = "I2C Byte schreiben"
    Public Const I2CCLUSTLES As String = "I2C Cluster lesen"
    Public Const I2CCLUSTSCHREIB As String = "I2C Cluster schreiben"

    ''' <summary>
    ''' The help texts require the address byte with bit 0 cleared; &amp;HA0 (binary 10100000), the
    ''' value of DELLADDR further down, satisfies this.
    ''' </summary>
    Public Const I2CBYTELESENHELP As String = _
    "Liest ein Byte von der I2C-Peripherie." & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- I2C Adressbyte angeben (Bit0=0)" & vbCrLf & _
    "- I2C Controlbyte angeben" & vbCrLf & _
    "- Ausführen"

    Public Const I2CBYTESCHREIBHELP As String = _
    "Schreibt ein Byte über die I2C-Peripherie." & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- I2C Adressbyte angeben (Bit0=0)" & vbCrLf & _
    "- I2C Controlbyte angeben" & vbCrLf & _
    "- I2C Databyte angeben" & vbCrLf & _
    "- Ausführen"

    Public Const I2CCLUSTLESHELP As String = _
    "Liest 256 Byte von der I2C-Peripherie" & vbCrLf & _
    "in ein File mit angegebenem Dateinamen." & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Gewünschten Dateinamen angeben" & vbCrLf & _
    "- I2C Adressbyte angeben (Bit0=0)" & vbCrLf & _
    "- Ausführen"

    Public Const I2CCLUSTSCHREIBHELP As String = _
    "Beschreibt einen 256-Byte Cluster über I2C." & vbCrLf & _
    "Liest dazu die ersten 256 Byte aus einem File" & vbCrLf & _
    "mit dem angegebenen Dateinamen" & vbCrLf & _
    "- Auf richtigem COM-Port connecten" & vbCrLf & _
    "- Dateinamen der Quelle angeben (muss existieren!)" & vbCrLf & _
    "- I2C Adressbyte angeben (Bit0=0)" & vbCrLf & _
    "- Ausführen"


    ''' <summary>
    ''' These are component labels for the L/C and R/C screens. LCHELP names inductor, capacitor and
    ''' varactor, and RCHELP names resistor, capacitor and LED, so the capacitor label fits both.
    ''' </summary>
    Public Const INDUKT As String = "Induktivität"
    Public Const KONDEN As String = "Kondensator"
    Public Const KAPDIO As String = "Kapazitätsdiode"
    Public Const AUSMES As String = "Grundwerte ausmessen"
    Public Const WIDERS As String = "Widerstand"
    Public Const LEDTXT As String = "Leuchtdiode"
    Public Const LCHELP As String = _
    "Misst L, C oder Kapazitätsdiode." & vbCrLf & _
    "Erst auf Start drücken, wenn LC-Messerweiterung" & vbCrLf & _
    "angeschlossen ist." & vbCrLf & _
    "Zu messendes Bauteil muss sowohl hier in der Software" & vbCrLf & _
    "als auch an der Hardware eingestellt werden."

    ''' <summary>
    ''' Per this text the shown frequency is twice the measured one: a 500 Hz count from the device
    ''' is displayed as 1000 Hz, and any other extension reads twice too high.
    ''' </summary>
    Public Const FHELP As String = _
"Misst Frequenz." & vbCrLf & _
"Erst auf Start drücken, wenn F-Messerweiterung" & vbCrLf & _
"angeschlossen ist." & vbCrLf & _
"Angezeigte Frequenz ist doppelt zu der" & vbCrLf & _
"vom PIC-MAx gemessenen, da F-Messerweiterung" & vbCrLf & _
"Messfrequenz halbiert." & vbCrLf & _
"Wird mit anderer Erweiterung als mit" & vbCrLf & _
"F-Messerweiterung gemessen, ist Ergebis" & vbCrLf & _
"falsch (um Faktor 2)."

    Public Const RCHELP As String = _
    "Misst R, C oder LED." & vbCrLf & _
    "Erst auf Start drücken, wenn RC-Messerweiterung" & vbCrLf & _
    "angeschlossen ist." & vbCrLf & _
    "R und C wählt Messbereich selbständig." & vbCrLf & _
    "Für LED: Zu messende LED anschließen und an Poti" & vbCrLf & _
    "gute Leuchtkraft einstellen."

    ''' <summary>
    ''' The two pulse ranges trade length for resolution: 26 ms / 0.4 µs = 65,000 steps and 200 ms /
    ''' 3.2 µs = 62,500 steps, so both cover about the same step count, the longer one at eight
    ''' times coarser resolution.
    ''' </summary>
    Public Const PULSPOS1U As String = "Positiver Puls, max. 26ms"
    Public Const PULSPOS3U As String = "Positiver Puls, max. 200ms"
    Public Const PULSNEG1U As String = "Negativer Puls, max. 26ms"
    Public Const PULSNEG3U As String = "Negativer Puls, max. 200ms"

    Public Const PULSHELP As String = _
    "Vermisst einen Einzelpuls." & vbCrLf & _
    "F/Puls-Messerweiterung muss angeschlossen sein." & vbCrLf & _
    "Pulsart auswählen:" & vbCrLf & _
    "Positiver Puls = von steigender zu fallender Flanke" & vbCrLf & _
    "Negativer Puls = von fallender zu steigender Flanke" & vbCrLf & _
    "Max 26ms Pulslänge mit Auflösung von 0,4us" & vbCrLf & _
    "Max 200ms Pulslänge mit Auflösung von 3,2us" & vbCrLf & _
    "'Trigger' startet Messung sobald Puls auftritt."

    Public Const CHRONOHELP As String = _
    "Misst Geschw. und Energie eines Luftpistolengeschosses." & vbCrLf & _
    "Erst auf Start drücken, wenn Chrono-Messerweiterung" & vbCrLf & _
    "angeschlossen ist." & vbCrLf & _
    "Anzeige-Update nach jeder registrierten Messung."

    ''' <summary>
    ''' Names and the integers in CHRWGT are matched by index: CHRWGT(1) = 560 belongs to CHRD(1),
    ''' the second name. Both hold five entries, so adding or removing a name needs the same change
    ''' in CHRWGT, or lookups fall out of step or run past the end.
    ''' </summary>
    Public CHRD() As String = {"Umarex Mosquito", "Umarex Cobra", _
                               "Walther CopperImp", "Gamo TS-10", _
                               "Walther SteelBB"}
    ''' <summary>
    ''' Arrays cannot be Const, so these are public mutable fields; any code can overwrite an
    ''' element, and every later reader sees the change.
    ''' </summary>
    Public CHRWGT() As Integer = {480, 560, 480, 680, 350}

    ''' <summary>
    ''' The page counter's EEPROM answers at this I2C address and needs this many milliseconds
    ''' after each written byte.
    ''' </summary>
    Public Const DELLADDR As Byte = &HA0
    Public Const EEPROMDELAY As Integer = 5

    ''' <summary>
    ''' Read and write labels for the page counter; both transfer 256 bytes, the same size as the
    ''' I2C cluster functions above.
    ''' </summary>
    Public Const DELLLESEN As String = "Auslesen"
    Public Const DELLSCHREIB As String = "Beschreiben"

    Public Const DELLLESENHELP As String = _
    "Liest Dell PageCounter aus." & vbCrLf & _
    "Dell-Verbindungskabel muss angeschlossen sein." & vbCrLf & _
    "- GND-Pin des Verbindungskabels nach unten biegen," & vbCrLf & _
    "   so dass es als erstes aufliegt." & vbCrLf & _
    "- Gewünschten Dateinamen angeben." & vbCrLf & _
    "- Verbindungskabel auf PageCounter aufdrücken." & vbCrLf & _
    "- Ausführen" & vbCrLf & _
    "Datei wird erstellt mit den ausgelesenen 256 Byte"

    Public Const DELLSCHREIBHELP As String = _
    "Beschreibt Dell PageCounter." & vbCrLf & _
    "Dell-Verbindungskabel muss angeschlossen sein." & vbCrLf & _
    "- GND-Pin des Verbindungskabels nach unten biegen," & vbCrLf & _
    "    so dass es als erstes aufliegt." & vbCrLf & _
    "- Dateinamen des Sourcefiles angeben." & vbCrLf & _
    "- Verbindungskabel auf PageCounter aufdrücken." & vbCrLf & _
    "- Ausführen" & vbCrLf & _
    "256 Byte aus dem Source-File werden auf" & vbCrLf & _
    "den Page-Counter geschrieben."

    ''' <summary>
    ''' NEIGHELP refers to the button by the literal text of NEIGSTART, so renaming that label needs
    ''' the same change in the help text.
    ''' </summary>
    Public Const NEIGSTART As String = "Init/Start"
    Public Const NEIGSTOP As String = "Stop"
    Public Const NEIGHELP As String = _
    "Liest LIS3DH Beschleunigungssensor aus." & vbCrLf & _
    "Erst auf Init/Start drücken, wenn" & vbCrLf & _
    "LIS3DH-Messerweiterung angeschlossen ist."


    ' Testspannung
    Public Const TTEST_RL As Single = 470.0!
    ''' <summary>
    ''' TTEST_RL, TTEST_RS, TTEST_RP and TTEST_V are Single constants; the ! suffix types each
    ''' literal as Single, so no Double-to-Single conversion occurs.
    ''' </summary>
    Public Const TTEST_RS As Single = 2200.0!
    Public Const TTEST_RP As Single = 50000.0!
    Public Const TTEST_V As Single = 5.0!

    ''' <summary>
    ''' These are four transistor-test modes. TTESTMATRIXSTART is a general prompt, while each mode
    ''' has its own help text named with HELP appended.
    ''' </summary>
    Public Const TTESTMATRIX As String = "Durchgangsmatrix"
    Public Const TTESTBIPOLK As String = "Bipolar Kollektor"
    Public Const TTESTBIPOLE As String = "Bipolar Emitter"
    Public Const TTESTMOSFET As String = "MOSFET"

    Public Const TTESTMATRIXSTART As String = _
    "Tranisistortest-Extension anschließen." & vbCrLf & _
    "Mögliche Option aus Combobox wählen" & vbCrLf & _
    "und dann auf Ausführen drücken."

    Public Const TTESTMATRIXHELP As String = _
    "Liest Durchgangsmatrix in angegebenes File aus." & vbCrLf & _
    "Tranisistortest-Extension muss angeschlossen sein." & vbCrLf & _
    "R=Widerstand, D=Diode, PD=Diode mit Parallelwiderstand" & vbCrLf & _
    "SD=Diode mit Serienwiderstand, SPD=Diode mit S- u. P-Widerstd."

    ''' <summary>
    ''' The two bipolar help texts differ only in the circuit named in their last line, collector
    ''' versus emitter, matching TTESTBIPOLK and TTESTBIPOLE.
    ''' </summary>
    Public Const TTESTBIPOLKHELP As String = _
    "Liest Bipolar-Kennlinien in angegebenes File aus." & vbCrLf & _
    "Tranisistortest-Extension muss angeschlossen sein." & vbCrLf & _
    "Tranisistor wird in Kollektorschaltung (nichtinvertierend) betrieben."

    Public Const TTESTBIPOLEHELP As String = _
    "Liest Bipolar-Kennlinien in angegebenes File aus." & vbCrLf & _
    "Tranisistortest-Extension muss angeschlossen sein." & vbCrLf & _
    "Tranisistor wird in Emitterschaltung (invertierend) betrieben."

    Public Const TTESTMOSFETHELP As String = _
    "Liest MOSFET-Kennlinien in angegebenes File aus." & vbCrLf & _
    "Tranisistortest-Extension muss angeschlossen sein." & vbCrLf & _
    "MOSFET wird in Sourceschaltung (invertierend) betrieben."

    Public Const DTESTHELP As String = _
"Diodentest-Extension anschließen." & vbCrLf & _
"Maximale Testspannung wählen" & vbCrLf & _
"und dann auf Start drücken."

    ''' <summary>
    ''' Kept apart from DTESTHELP; its text limits the 38 V setting to diodes rated for it, such as
    ''' Zener diodes.
    ''' </summary>
    Public Const DTESTALERT As String = _
"Achtung!" & vbCrLf & _
"38V nur auf Dioden anwenden, die dies auch" & vbCrLf & _
"wirklich abkönnen! Z.B. Zenerdioden oder" & vbCrLf & _
"Dioden mit ausreichend Sperrspannung."


End Module
