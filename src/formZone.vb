' Partial Windows Forms class that holds the designer-managed controls of a zone form, along with
' the events, constants, colour fields and a flag that its other code uses. Dispose releases the
' designer component container before the base form cleans up. The events are raised for
' subscribers such as the parent form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class formZone
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' components throws.
        Try
            ' The container is released only on an explicit dispose, and only when one was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers, and reassigning a field moves those
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents chkPanicDunia As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents gpbxToPerseo As GroupBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents btnConferma As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel18 As Panel
    Friend WithEvents btnAlert As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents myClbOption As MyCheckListBox
    Friend WithEvents chkTxImpianto As CheckBox
    Friend WithEvents lblMarcaSensori As Label
    Friend WithEvents Button6 As Button

    Private myClsSafeSet As clsSafeSet
#Region "dichiarazione eventi in uscita  verso parent form"
    ''' <summary>
    ''' Each handler's signature is fixed by its delegate type.
    ''' </summary>
    Public Event evZoneParam As evZoneParamEventHandler
    Public Event evStartLearning As evStartLearningEventHandler
#End Region
    Public Event evReload As evReloadEventHandler

    ''' <summary>
    ''' MAXID3 (56) matches nGB and nlbl, so all three limits agree.
    ''' </summary>
    Const MAXID3 As Integer = 56
    Const MAXPERSEO As Integer = 32
    Const NRAWID3 As Integer = 8
    Const NRAWPERSEO As Integer = 5
    ''' <summary>
    ''' Public constants can be read as formZone.nGB without an instance.
    ''' </summary>
    Public Const nGB As Integer = 56 'numero massimo di configurazione GroupBox
    Public Const nlbl As Integer = 56 'numero massimo di configurazione Label

    ''' <summary>
    ''' Color fields stay Color.Empty until code assigns them.
    ''' </summary>
    Dim nullAreaColor As System.Drawing.Color ' colore base area in configurazione spenta
    Dim nullZoneColor As System.Drawing.Color ' colore base label spenta
    Dim ZoneOnColor As System.Drawing.Color
    Dim AreaOrColor As System.Drawing.Color
    Dim AreaAndColor As System.Drawing.Color
    Dim Area24OnColor As System.Drawing.Color
    Dim AreaSOSOnColor As System.Drawing.Color

    Dim [lock] As Boolean
End Class
