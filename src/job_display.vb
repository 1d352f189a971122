' Declares a Windows Forms window as a set of control references: a button, single-line and
' multi-slot text boxes, three list boxes, two tab controls with their pages, panels, labels and
' one combo box, plus one `DialogResult` field. Every control field is `Friend WithEvents`, so
' other code in the same assembly can read or replace it, and event handlers can bind to it with
' `Handles` clauses. This file creates, sizes and places none of the controls, and fills none of
' them with data. Each field stays `Nothing` until some other code assigns a control to it, and
' any access before then raises a `NullReferenceException`.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class job_display
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is `WithEvents`, any method that names it in a `Handles` clause is
    ''' detached from the old control and attached to the new one whenever a different control is
    ''' assigned. Swapping the control at run time therefore keeps its handlers working.
    ''' </summary>
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The `txtJob` text boxes are one set of job fields (number, name and description). They are
    ''' separate objects from the `txte_` boxes declared further down, so text typed in one set
    ''' never shows up in the other unless code copies it.
    ''' </summary>
    Friend WithEvents txtJobDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJobName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtJobNumber As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The form declares three distinct `ListBox` objects here and below. Each one keeps its own
    ''' items and selected index.
    ''' </summary>
    Friend WithEvents lstJob As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Where each tab page sits, and in which tab control, is not decided by the order of these
    ''' declarations. That is fixed where the pages are added to a control's `TabPages` collection.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lstJobEdit As System.Windows.Forms.ListBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lstJob_Delete As System.Windows.Forms.ListBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The `txte_` prefix marks a second group of job inputs, separate from the `txtJob` boxes
    ''' above.
    ''' </summary>
    Friend WithEvents txte_description As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txte_name As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txte_jobnumber As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The `rs`, `bench`, `lper`, `hper` and `ls` groups each declare five boxes with suffixes 0 to
    ''' 4. For example, slot 2 of the `bench` group is `txte_bench_2`. No array is declared here, so
    ''' code that loops over a slot number must build the name from the suffix or list the fields
    ''' one by one.
    ''' </summary>
    Friend WithEvents txte_rs_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_rs_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_rs_2 As System.Windows.Forms.TextBox
    Friend WithEvents txte_rs_3 As System.Windows.Forms.TextBox
    Friend WithEvents txte_rs_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txte_bench_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_bench_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_bench_2 As System.Windows.Forms.TextBox
    Friend WithEvents txte_bench_3 As System.Windows.Forms.TextBox
    Friend WithEvents txte_bench_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txte_lper_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_lper_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_lper_2 As System.Windows.Forms.TextBox
    Friend WithEvents txte_lper_3 As System.Windows.Forms.TextBox
    Friend WithEvents txte_lper_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txte_hper_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hper_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hper_2 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hper_3 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hper_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txte_ls_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_ls_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_ls_2 As System.Windows.Forms.TextBox
    Friend WithEvents txte_ls_3 As System.Windows.Forms.TextBox
    Friend WithEvents txte_ls_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only three `txte_hs` boxes are declared, with suffixes 0 to 2. A loop that runs 0 to 4 over
    ''' this group would find no field for 3 or 4.
    ''' </summary>
    Friend WithEvents txte_hs_0 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hs_1 As System.Windows.Forms.TextBox
    Friend WithEvents txte_hs_2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The `pos` boxes are numbered 1 to 4, not from 0 like the five-slot groups above, so shared
    ''' index code must shift by one.
    ''' </summary>
    Friend WithEvents txte_pos1_Inner As System.Windows.Forms.TextBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents txte_pos2_Inner As System.Windows.Forms.TextBox
    Friend WithEvents txte_pos3_Inner As System.Windows.Forms.TextBox
    Friend WithEvents txte_pos4_Inner As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The `txte_z` boxes form a grid of 25: `z1` to `z5` crossed with `h_5` to `h_9`. For example,
    ''' `txte_z3_h_7` is the `z3` box of the `h_7` group. These declarations are interleaved with
    ''' labels and panels, so their source order is not a usable iteration order.
    ''' </summary>
    Friend WithEvents txte_z1_h_9 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z2_h_9 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z3_h_9 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z4_h_9 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z5_h_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txte_z1_h_8 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z2_h_8 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z3_h_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txte_z4_h_8 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z5_h_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txte_z1_h_7 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z2_h_7 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z3_h_7 As System.Windows.Forms.TextBox
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents txte_z4_h_7 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z5_h_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txte_z1_h_6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents txte_z2_h_6 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z3_h_6 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z4_h_6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents txte_z5_h_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txte_z1_h_5 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z2_h_5 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z3_h_5 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z4_h_5 As System.Windows.Forms.TextBox
    Friend WithEvents txte_z5_h_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' No items or starting selection are given here. Until some are added, `SelectedIndex` is -1
    ''' and `SelectedItem` is `Nothing`.
    ''' </summary>
    Friend WithEvents cbe_TonMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label

    ''' <summary>
    ''' At class level, `Dim` declares a private field. The field starts as the enum's zero value,
    ''' `DialogResult.None`, until code assigns another value.
    ''' </summary>
    Dim Result As DialogResult
End Class
