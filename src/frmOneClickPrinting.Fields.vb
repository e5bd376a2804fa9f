' Declares the form's controls: a sheet ListView with its column header, check-all, uncheck-all,
' end and print buttons, and a paper-settings area. In that area each size group (A0 to A3, and A4
' split into a P set and an L set) has a radio-button pair, a format combo, a printer combo and a
' value text box. Every control is declared WithEvents, so handlers in the other part of this
' partial class can attach through Handles clauses, and a BackgroundWorker completes the set.
Partial Public Class frmOneClickPrinting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A ListView, not a ListBox: in Details view it shows item text only under a column header
    ''' such as ColumnHeader1.
    ''' </summary>
    Friend WithEvents lstSheetnames As System.Windows.Forms.ListView
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdCheckAll As System.Windows.Forms.Button
    Friend WithEvents cmdUncheckAll As System.Windows.Forms.Button
    Friend WithEvents pnlPaperSettings As System.Windows.Forms.Panel
    Friend WithEvents lblDesA4Land As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms lets only one RadioButton per parent container be checked. If two size pairs share
    ''' a parent, checking a button in one pair clears the checked button in the other pair.
    ''' </summary>
    Friend WithEvents obA0Farbe As System.Windows.Forms.RadioButton
    Friend WithEvents obA0SW As System.Windows.Forms.RadioButton
    Friend WithEvents MetroLabel5 As System.Windows.Forms.Label
    Friend WithEvents obA1Farbe As System.Windows.Forms.RadioButton
    Friend WithEvents obA1SW As System.Windows.Forms.RadioButton
    Friend WithEvents MetroLabel4 As System.Windows.Forms.Label
    Friend WithEvents obA2Farbe As System.Windows.Forms.RadioButton
    Friend WithEvents obA2SW As System.Windows.Forms.RadioButton
    Friend WithEvents MetroLabel3 As System.Windows.Forms.Label
    Friend WithEvents obA3Farbe As System.Windows.Forms.RadioButton
    Friend WithEvents obA3SW As System.Windows.Forms.RadioButton
    Friend WithEvents MetroLabel2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A4 has two independent groups, suffixed P and L, each with its own radio pair, format combo,
    ''' printer combo and value box, so any code that reads or sets A4 settings has to cover both
    ''' sets.
    ''' </summary>
    Friend WithEvents obA4FarbeP As System.Windows.Forms.RadioButton
    Friend WithEvents obA4SWP As System.Windows.Forms.RadioButton
    Friend WithEvents lblDesA4Port As System.Windows.Forms.Label
    Friend WithEvents obA4FarbeL As System.Windows.Forms.RadioButton
    Friend WithEvents obA4SWL As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAllSW As System.Windows.Forms.Button
    Friend WithEvents cmdAllFarb As System.Windows.Forms.Button
    Friend WithEvents chkHighQuality As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaperScale As System.Windows.Forms.CheckBox
    Friend WithEvents MetroPanel As System.Windows.Forms.Panel
    Friend WithEvents MetroPanel5 As System.Windows.Forms.Panel
    Friend WithEvents MetroPanel4 As System.Windows.Forms.Panel
    Friend WithEvents MetroPanel3 As System.Windows.Forms.Panel
    Friend WithEvents MetroPanel2 As System.Windows.Forms.Panel
    Friend WithEvents MetroPanel1 As System.Windows.Forms.Panel
    Friend WithEvents txtA4ValueL As System.Windows.Forms.TextBox
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each size group has a format combo and a printer combo side by side; the combos for a group
    ''' only make sense when read together with that group's radio pair.
    ''' </summary>
    Friend WithEvents cmbA4FormatL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA4PrinterL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA0Format As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA0Printer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA1Format As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA1Printer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA2Format As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA2Printer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA3Format As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA3Printer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA4FormatP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA4PrinterP As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDrucken As System.Windows.Forms.Button
    Friend WithEvents txtA0Value As System.Windows.Forms.TextBox
    Friend WithEvents txtA1Value As System.Windows.Forms.TextBox
    Friend WithEvents txtA2Value As System.Windows.Forms.TextBox
    Friend WithEvents txtA3Value As System.Windows.Forms.TextBox
    Friend WithEvents txtA4ValueP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so its handler must not touch lstSheetnames or any
    ''' other control directly. Control updates belong in ProgressChanged or RunWorkerCompleted,
    ''' which are raised on the UI thread when the worker is started from that thread.
    ''' </summary>
    Friend WithEvents bgwInitializeSheetListbox As System.ComponentModel.BackgroundWorker
End Class
