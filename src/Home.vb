' Declares the controls and shared state of the Home window, a Krypton-styled form whose class is
' split across partial declarations. Every control field is declared WithEvents, so handlers
' written elsewhere in the class attach through Handles clauses. The value fields are initialized
' in declaration order when the form is constructed, and several derive paths from the application
' directory and the current Windows user. Other members read and write these public and private
' fields as shared state for the window.
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports Gold__PassCage_2.workIni
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Gold__PassCage_2.Doplnění
Imports rtbprint
Imports System.ComponentModel
Imports System.BitConverter
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Home
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches the
    ''' Handles-bound handlers from the old instance and attaches them to the new one. Setting a
    ''' field to Nothing leaves its handlers with no source.
    ''' </summary>
    Friend WithEvents cmiMožnostiOkna As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiAktualizace As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiAktivace As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiOProgramu As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiZavřítProgram As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents tbTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panUpozornění As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lbTempKategorie As ComponentFactory.Krypton.Toolkit.KryptonListBox
    ''' <summary>
    ''' The printing components are declared here, but any link between them (for example, which
    ''' document the preview dialog shows) would be set where the form is initialized, not in these
    ''' declarations.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton18 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton17 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chbRV06 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbRV05 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbRV04 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbRV03 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbRV02 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbRV01 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckSet1 As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPočetZáloh As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnOdstraňteZálohy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents panNeaktivováno As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton19 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem

    ''' <summary>
    ''' Fields without an initializer start as Nothing, False or 0 until assigned. Code that reads
    ''' such a String or object field has to allow for Nothing.
    ''' </summary>
    Public apppath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' This reader is created when the form is constructed and points at set.ini in the application
    ''' directory. The directory path is concatenated directly instead of reusing apppath, so this
    ''' initializer does not depend on apppath already being assigned.
    ''' </summary>
    Public ini As New IniReader(My.Application.Info.DirectoryPath & "\set.ini")
    Public pcverze As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    Public actPointPage As String
    Public oznaceniprogramu As String
    Public netverze As String
    Public aktivováno As Boolean
    Public MYjumplist As JumpList
    Dim CommandInputArg As String
    Public nwebbrowser As WebBrowser
    Dim setGraphicsEffects As Boolean
    Public InternCommand As String
    Public neaktivovanéZdržení As Integer
    ''' <summary>
    ''' This uses the same IniReader type as ini, but over a separate file in the application
    ''' directory. Its values are kept apart from those in set.ini.
    ''' </summary>
    Dim inipass As New IniReader(My.Application.Info.DirectoryPath & "\pass.dll")
    Dim našeptávacíHodnota As Integer
    ''' <summary>
    ''' Item 0 holds the user name and item 1 the password of the running whisper.
    ''' </summary>
    Dim NotifyJmenoAHeslo(1) As String
    Dim obnovaZMinimalizace As Boolean
    Public CestaKHeslům As String = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\" & My.User.Name) & "\passfile.gpc"

End Class
