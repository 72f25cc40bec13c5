' Holds the state of the application's main Windows Forms window as a partial class, alongside the
' designer's control declarations. Most settings are public String fields, and many have a twin
' whose name starts with save. The pairing is by name only: nothing declared here copies values
' between a field and its save twin. The constructor runs InitializeComponent, and until it does
' every WithEvents control field is Nothing. Dispose tears down the designer's component
' container, then the form itself.
Option Explicit On 

Imports System
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both process fields start as Nothing, so code must assign them before use. A Process
    ''' obtained from the system holds an operating system handle that is released only by Dispose
    ''' or Close.
    ''' </summary>
    Public myProcess As System.Diagnostics.Process
    ''' <summary>
    ''' Stays Nothing until an array is assigned, so reading its Length or looping over it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Public myProcesses As System.Diagnostics.Process()
    Public pathdir As String
    Public wkarea As String
    Public wide As String
    Public no As Integer
    Public m As Integer
    Public intflg As Integer
    ''' <summary>
    ''' The leading .\ makes this relative to the process's current working directory when a file
    ''' API opens it, not to the folder holding the executable. Starting the program from a shortcut
    ''' or another folder can change which clock.ini is found.
    ''' </summary>
    Public pathname As String = ".\clock.ini"
    ''' <summary>
    ''' Each Date field holds Date.MinValue until assigned, so an unassigned one compares earlier
    ''' than any real date.
    ''' </summary>
    Public date1 As Date
    Public date2 As Date
    Public date3 As Date
    Public date4 As Date
    ''' <summary>
    ''' Integer fields default to 0. Each intdate sits beside the date and strdate field with the
    ''' same digit, and that digit is what links the three.
    ''' </summary>
    Public intdate1 As Integer
    Public intdate2 As Integer
    Public intdate3 As Integer
    Public intdate4 As Integer
    Public intrecno As Integer
    ''' <summary>
    ''' Integer, so it starts at 0, while the String save fields start as Nothing. In VB, comparing
    ''' Nothing with = treats it as an empty string, but calling a member such as Length on it
    ''' throws.
    ''' </summary>
    Public saveintflg As Integer
    Public strdate1 As String
    Public strdate2 As String
    Public strdate3 As String
    Public strdate4 As String
    Public savestrdate1 As String
    Public savestrdate2 As String
    Public savestrdate3 As String
    Public savestrdate4 As String
    ''' <summary>
    ''' Kept as text rather than a number, so any arithmetic or font construction must convert it
    ''' first. A non-numeric value throws InvalidCastException at that conversion, for example
    ''' CInt("abc").
    ''' </summary>
    Public fontsize As String
    Public wavcnt As String
    Public savewavcnt As String
    Public saveloot As String
    Public loot As String
    Public hh As String
    Public h2 As String
    Public h3 As String
    Public h4 As String
    Public mm As String
    Public m2 As String
    Public m3 As String
    Public m4 As String
    Public savefontsize As String
    Public savewide As String
    Public savehh As String
    Public saveh2 As String
    Public saveh3 As String
    Public saveh4 As String
    Public savemm As String
    Public savem2 As String
    Public savem3 As String
    Public savem4 As String
    Public wavgaid As String
    Public savewavgaid As String
    ''' <summary>
    ''' These and the following save fields form groups by the suffixes 15, 30, 45 and 60, and by
    ''' the digit suffixes 1 to 4.
    ''' </summary>
    Public gd15 As String
    Public gd30 As String
    Public gd45 As String
    Public gd60 As String
    Public gds1 As String
    Public gds2 As String
    Public gds3 As String
    Public gds4 As String
    Public savegd15 As String
    Public savegd30 As String
    Public savegd45 As String
    Public savegd60 As String
    Public savegds1 As String
    Public savegds2 As String
    Public savegds3 As String
    Public savegds4 As String
    Public wc15 As String
    Public wc30 As String
    Public wc45 As String
    Public wc60 As String
    Public gc15 As String
    Public gc30 As String
    Public gc45 As String
    Public gc60 As String
    ''' <summary>
    ''' The save twins here are declared in a different order from the fields they shadow. Field
    ''' declaration order has no effect on behaviour, so matching must be done by name.
    ''' </summary>
    Public savewc15 As String
    Public savegc15 As String
    Public savewc30 As String
    Public savewc45 As String
    Public savewc60 As String
    Public savegc30 As String
    Public savegc45 As String
    Public savegc60 As String
    Public gc01 As String
    Public gc02 As String
    Public gc03 As String
    Public gc04 As String
    Public savegc01 As String
    Public savegc02 As String
    Public savegc04 As String
    Public wc01 As String
    Public wc02 As String
    Public wc03 As String
    Public wc04 As String
    Public savewc01 As String
    Public savewc02 As String
    Public savewc03 As String
    Public savewc04 As String
    ''' <summary>
    ''' Plain strings, not bound to any TextBox. A control's Text changes only when code assigns it,
    ''' and editing a control does not update these fields.
    ''' </summary>
    Public savetextbox1text As String
    Public savetextbox2text As String
    Public savetextbox3text As String
    Public savetextbox4text As String
    Public savetextbox5text As String
    Public savetextbox6text As String
    Public savetextbox7text As String
    ''' <summary>
    ''' File names are held as plain strings. Nothing checks that a path exists, so a missing or
    ''' empty path only surfaces where the file is opened.
    ''' </summary>
    Public wav60file As String
    Public wav45file As String
    Public wav30file As String
    Public wav15file As String
    Public wavsitei01file As String
    Public wavsitei02file As String
    Public wavsitei03file As String
    Public wavsitei04file As String
    Public savetextbox8text As String
    Public savetoumei As String
    Public toumei As String
    Public texth As String
    Public textw As String
    Public formh As String
    Public formw As String
    Public taskbar As String
    Public toxtboxwk As String
    Public mm10 As String
    Public mm00 As String
    Public m210 As String
    Public m200 As String
    Public m310 As String
    Public m300 As String
    Public m410 As String
    Public m400 As String
    Public color As String
    Public bcolor As String
    Public savecolor As String
    Public savebcolor As String
    Public savetaskbar As String
    Public textboxwk As String
    Public temae As String
    Public savetemae As String
    Public pipeet As String
    Public savepipeet As String
    Public timeadd As String
    Public savetimeadd As String
    Public savedouwn As String
    Public douwn As String
    Public douwn1 As String
    Public douwn2 As String
    Public douwn3 As String
    Public savedouwnflg As String
    Public douwnflg As String
    Public wkn As String
    ''' <summary>
    ''' A field initializer in VB runs right after the base constructor and before the rest of New.
    ''' SoundInst and pathname therefore exist before InitializeComponent, and every Form1 instance
    ''' builds its own SoundClass even if it is never shown.
    ''' </summary>
    Public SoundInst As New SoundClass

    ''' <summary>
    ''' Order matters: MyBase.New sets up the Form base, then the field initializers run, then
    ''' InitializeComponent creates and lays out the controls. Code placed before
    ''' InitializeComponent must not touch any control field.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose is called by user code or a container, and False from the
        ' finalizer. Managed objects such as the components container may only be touched in the
        ' True case, since during finalization they may already be gone.
        If disposing Then
            ' components stays Nothing when no component needed a container. The check avoids a
            ' NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the Form releases its own window handle and child controls.
        ' Skipping it would leak the native window.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region " Windows フォーム デザイナーで生成されたコード "

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a different control to the field unhooks handlers from the old one and hooks them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' ContextMenu and MenuItem are the classic menu classes. They attach through a control's
    ''' ContextMenu property, not ContextMenuStrip, and the two types are not interchangeable.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The dialogs are components, not visible controls. They appear only when ShowDialog is
    ''' called, and the returned DialogResult tells whether the user confirmed.
    ''' </summary>
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

#End Region

    ''' <summary>
    ''' These are declared outside the region, yet they are ordinary WithEvents fields that behave
    ''' exactly like those above.
    ''' </summary>
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox8 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected. With the DropDown style, Text can hold typed
    ''' text that matches no item, so code reading a choice must handle both.
    ''' </summary>
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Checked is a Boolean. If ThreeState is on, only CheckState can report the indeterminate
    ''' state, and Checked reads True for it.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A RichTextBox keeps both Text and Rtf, and assigning Text replaces the content and drops any
    ''' formatting.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' With AutoCheck on, radio buttons in the same container exclude each other. The GroupBox or
    ''' tab page that holds each set therefore decides which buttons act as one choice.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal bounded by Minimum and Maximum. Assigning a value outside that range
    ''' throws ArgumentOutOfRangeException, so converted settings must be clamped first.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls on a tab page that is not selected still exist and keep their values. Switching
    ''' tabs only changes which page is visible.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Value includes the time of day as well as the date. Setting it outside MinDate to MaxDate
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' SelectedIndex is -1 when no item is chosen. Unless ReadOnly is set, Text can hold typed text
    ''' that is not in Items.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DomainUpDown2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents DomainUpDown3 As System.Windows.Forms.DomainUpDown
    Friend WithEvents DomainUpDown4 As System.Windows.Forms.DomainUpDown
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
