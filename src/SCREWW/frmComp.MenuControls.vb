Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "

    ''' <summary>
    ''' Each field is declared WithEvents, so any method with a Handles clause naming it is attached
    ''' when the field is assigned and detached from the old item when the field is reassigned.
    ''' Until assignment the field is Nothing and raises nothing. Being Public, other classes can
    ''' read or replace these items, which rewires those handlers too.
    ''' </summary>
    Public WithEvents mnuSSing As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSSepa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRecip As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScroll As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This ToolStripSeparator only draws a dividing line between neighbouring entries and offers
    ''' no Checked state or child items, unlike the menu items around it.
    ''' </summary>
    Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three _mnuUnit fields share a base name with suffixes 0 to 2. The suffix is only part of
    ''' each field name and does not make an array, so a further item in this group needs its own
    ''' declared field.
    ''' </summary>
    Public WithEvents _mnuUnit_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuI1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuBeep As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuI2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDetail As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuI3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCustomize As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOilCooler As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOil As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMHS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuS2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCalc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUSIndi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuO2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuInjStop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInjStopL As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Rotorcut group repeats the numbered pattern with suffixes 0 to 2 and is declared before
    ''' its parent item. Field declaration order has no effect on menu order, which comes from how
    ''' items are added to their owners.
    ''' </summary>
    Public WithEvents _mnuSpecial_Rotorcut_Pra_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_Rotorcut_Pra_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_Rotorcut_Pra_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpecial_Rotorcut As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ktrq group has four numbered items, 0 to 3, one more than the other numbered groups, so
    ''' per-item handling must cover suffix 3 as well.
    ''' </summary>
    Public WithEvents _mnuSpecial_ktrq_Pra_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpecial_ktrq As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuO1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSL As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLsc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDropPress As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRef As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRefprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuO3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Both mnuSpecial_Old fields are ToolStripMenuItem, so each can hold a Checked state and child
    ''' items like the other entries.
    ''' </summary>
    Public WithEvents mnuSpecial_OldR134a As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpecial_OldR404AR507A As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptiA As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPro As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProO As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' mnuOB1 is typed ToolStripSeparator rather than ToolStripMenuItem, so it cannot become a
    ''' command entry without changing this declaration.
    ''' </summary>
    Public WithEvents mnuOB1 As System.Windows.Forms.ToolStripSeparator
#End Region 
End Class
End Namespace
