' Declares the fields of a Windows Forms window as one part of a partial class: a menu strip with
' File and Tools menus and their items, tool strip panels, a group box holding three radio
' buttons, a validate button, a status tool strip with three labels, and a timer. Each control is
' a Friend WithEvents field, so event handlers elsewhere in the class can attach through Handles
' clauses, and the fields can be reached from anywhere in the same assembly. It also declares an
' import of the Windows ShellExecute function and two private Boolean flags for the rest of the
' class to share.
Imports System.Threading
Imports Microsoft.Win32
Imports System.io

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSaisieActe
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Until the designer's initialization code assigns these fields, they are Nothing, so any code
    ''' that touches them must run after that setup.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFichier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierOuvrir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierSauvegarder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierFermer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutilsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsRecherche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFichierQuitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The four edge panels and the content panel are kept as separate fields, so each can be
    ''' reached by name without going through a parent container.
    ''' </summary>
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents btnValider As System.Windows.Forms.Button
    Friend WithEvents btnDeces As System.Windows.Forms.RadioButton
    Friend WithEvents btnMariage As System.Windows.Forms.RadioButton
    Friend WithEvents grpbChoixBMS As System.Windows.Forms.GroupBox
    Friend WithEvents btnNaissance As System.Windows.Forms.RadioButton
    Friend WithEvents MenuFichierIdentifiant As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Each separator sits between two labels on the same tool strip, so reordering the labels
    ''' without their separators changes how the groups are divided.
    ''' </summary>
    Friend WithEvents lblToolStripNUM As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblToolStripCAP As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblToolStripDate As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so a handler can update controls
    ''' such as the tool strip labels without marshalling the call.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuFichierNouveau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsCalendrier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsInsee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsEtat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsSaisieNMD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsNumerotation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsDicos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsDicoMAJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsDicoSaisieacte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichiersRecents As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' There are exactly four fixed slots for recent entries, so listing more entries would need
    ''' new menu item fields.
    ''' </summary>
    Friend WithEvents MenuFichierRecent1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierRecent2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierRecent3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFichierRecent4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsCN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsCM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsCD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOutilsAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuG3Correction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MigrantsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_Tous As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFicSAExportTous As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator

#Region "Déclarations privés pour calcul"
    ''' <summary>
    ''' The ANSI alias marshals every String argument in the system code page. Per the Win32
    ''' contract, a return value above 32 means the launch succeeded, while smaller values are error
    ''' codes.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
       (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, _
        ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' Like any Boolean field, this starts as False and keeps that value until code in this class
    ''' assigns it.
    ''' </summary>
    Private bAdministrateur As Boolean
    ''' <summary>
    ''' This flag also starts as False, so any check on it sees False until this class sets it.
    ''' </summary>
    Private bPassageParFichierQuitter As Boolean
#End Region

End Class
