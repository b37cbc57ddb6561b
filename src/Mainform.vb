Imports System
Imports System.IO.Ports
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the other controls, which are Friend, this button is Public and so can be reached
    ''' from outside the assembly.
    ''' </summary>
    Public WithEvents B_Connect As System.Windows.Forms.Button
    ''' <summary>
    ''' This port object is created by its field initializer, not by InitializeComponent. Being
    ''' WithEvents, its events reach the Handles clauses of this class from construction on, and
    ''' being Private, only this class can reach it.
    ''' </summary>
    Private WithEvents MSComm1 As New MSCommLib.MSComm

    ''' <summary>
    ''' Starts as Nothing, not as an empty string, until first assigned.
    ''' </summary>
    Dim Inputstr As String
    Dim filename As String
    Dim quelle As System.IO.FileStream
    ''' <summary>
    ''' Starts False, as does received.
    ''' </summary>
    Dim connected As Boolean
    Dim received As Boolean
    Dim VInjOn As Boolean
    Dim Vinj2 As Boolean 'Limit für Vinj auf 24V oder 34V
    ''' <summary>
    ''' Until assigned, every calibration constant here and in the next three lines holds 0.0, the
    ''' Double default.
    ''' </summary>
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
        ' MyBase.New must stay first. VB runs the field initializers right after it, so MSComm1
        ' already exists when InitializeComponent runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when this is reached from the finalizer. Managed objects such as
        ' components may already be finalized then, so they are touched only on an explicit
        ' Dispose.
        If Disposing Then
            ' Guards the case where components was never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
