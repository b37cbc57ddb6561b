Imports System
Imports System.IO.Ports
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Public WithEvents B_Connect As System.Windows.Forms.Button
    Private WithEvents MSComm1 As New MSCommLib.MSComm

    Dim Inputstr As String
    Dim filename As String
    Dim quelle As System.IO.FileStream
    Dim connected As Boolean
    Dim received As Boolean
    Dim VInjOn As Boolean
    Dim Vinj2 As Boolean 'Limit für Vinj auf 24V oder 34V
    Dim C0c, L0c, CKc As Double 'Fühler-Kalibrierung
    Dim C0l, Ls0l, Lp0l, CKl As Double 'LC-Ausgang-Kalibrierung
    Dim C0do, L0do, CKdo As Double 'grosse Diode-Kalibrierung
    Dim C0dm, L0dm, CKdm As Double 'mittlere Diode-Kalibrierung
    Dim RBerAuto As Byte
    ''' <summary>
    ''' There are four slots, indices 0 to 3. ProtPnt is a Byte and can hold up to 255, so code that
    ''' advances it must keep it below 4, or the array access throws.
    ''' </summary>
    Public ProtVals(0 To 3) As Double
    Dim ProtPnt As Byte
    Public ProtSaved As Boolean 'die checkbox ist aktiv / Protokoll wird gespeichert
    ''' <summary>
    ''' There are eight slots, indices 0 to 7, in each of two rows: row 1 holds the capacitance
    ''' diode's 12 V readings, row 0 all others. PraezPnt must be kept within that range the same way.
    ''' </summary>
    Dim PraezVals(0 To 1, 0 To 7) As Double
    Dim PraezPnt(0 To 1) As Byte

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
