Namespace SCREWW
Partial Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field is declared WithEvents, so a Handles clause that names it stays attached when a
    ''' new control is assigned to the field, and Public means other code can reach each item
    ''' directly through a frmSing instance.
    ''' </summary>
    Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three _mnuUnit fields share one base name with suffixes 0 to 2, but the declarations do
    ''' not join them into a collection, so code that treats them as a set has to name each field.
    ''' </summary>
    Public WithEvents _mnuUnit_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators are typed ToolStripSeparator rather than ToolStripMenuItem, so they have no
    ''' Checked property and no menu text of their own.
    ''' </summary>
    Public WithEvents mnuI1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuBeep As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuI2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDetail As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCustomize As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOilCooler As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOil As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu10S11S As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuS1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCalc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUSIndi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSa2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuInjStop As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These three Pra items, numbered 0 to 2, are declared ahead of mnuSpecial_Rotorcut; field
    ''' order here does not fix their place on screen, which depends on the order items are added to
    ''' a parent's collection.
    ''' </summary>
    Public WithEvents _mnuSpecial_Rotorcut_Pra_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_Rotorcut_Pra_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_Rotorcut_Pra_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpecial_Rotorcut As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unlike the Rotorcut group, the ktrq Pra group has four items, numbered 0 to 3.
    ''' </summary>
    Public WithEvents _mnuSpecial_ktrq_Pra_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecial_ktrq_Pra_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpecial_ktrq As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSa3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSL As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDropPress As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRef As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRefprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSa4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSpecial_OldR134a As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSa1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAModels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptiA As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPro As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProO As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSO1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The Oilsup suffixes run 0, 1, 2 and then 5, and suffix 5 is a separator, so code that steps
    ''' through this group by number cannot assume the numbers are consecutive or that every member
    ''' is a menu item.
    ''' </summary>
    Public WithEvents _mnuSpecialB_Oilsup_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecialB_Oilsup_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecialB_Oilsup_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSpecialB_Oilsup_5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuENA_1 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
