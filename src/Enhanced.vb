' Declares a Windows Forms window and its state: designer-managed controls, selection indexes that
' start at -1, a public list of strings, a public Klasse_Spielstand instance and a flag that is
' True from construction. The constructor runs InitializeComponent, and Dispose releases the
' component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True; a form
            ' without designer components leaves the container Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBoxProductionsSell As System.Windows.Forms.CheckBox
    Friend WithEvents LabelProductions_SELL As System.Windows.Forms.Label
    Friend WithEvents LabelResearchRESEARCHName As System.Windows.Forms.Label
    Friend WithEvents LabelPRODUCTIONNAME As System.Windows.Forms.Label
    Friend WithEvents LabelItems_Item As System.Windows.Forms.Label
    Friend WithEvents LabelProductions_Remaining As System.Windows.Forms.Label
    Friend WithEvents TextBoxProductions_Remaining As System.Windows.Forms.TextBox
    Friend WithEvents TabPage_Personal As System.Windows.Forms.TabPage
    Friend WithEvents Label_Personal As System.Windows.Forms.Label
    Friend WithEvents LabelTransfersDeliveryTime As System.Windows.Forms.Label
    Friend WithEvents LabelTransfers_Item As System.Windows.Forms.Label
    Friend WithEvents LabelTransfers_Quantity As System.Windows.Forms.Label
    Friend WithEvents Label_Gebäude_Item As System.Windows.Forms.Label
    Friend WithEvents Label_Gebäude_Buildtime As System.Windows.Forms.Label

    ''' <summary>
    ''' Each index starts at -1, a value outside every zero-based position, meaning nothing is
    ''' selected yet.
    ''' </summary>
    Private BasisIndex As Integer = -1
    Private SoldatenIndex As Integer = -1
    Private ItemIndex As Integer = -1
    Private ForschungsIndex As Integer = -1
    Private TransferIndex As Integer = -1
    Private GebäudeIndex As Integer = -1
    Private ProduktionIndex As Integer = -1
    Private RaumschiffIndex As Integer = -1
    Private Kategorie As String = String.Empty
    Private SubIndex As Integer = -1

    ''' <summary>
    ''' Visual Basic array bounds are upper bounds, so TPage(8) holds nine slots, indices 0 through
    ''' 8.
    ''' </summary>
    Private TPage(8) As TabPage
    Public Beenden As Boolean = False

    Public DateiinhaltSavefileEditedEnhanced As List(Of String) = New List(Of String)

    Public SpielstandEnhanced As New Klasse_Spielstand

    Private form_Load As Boolean = True
    ''' <summary>
    ''' Rüstung(0) and Raumschiffwaffe(0) each hold one element, initially Nothing.
    ''' </summary>
    Private Rüstung(0) As Klasse_Rüstung
    Private Raumschiffwaffe(0) As Klasse_Raumschiffwaffe

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
