Namespace RecipW
Partial Class frmReCom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is Public WithEvents, so VB wraps it in a property: assigning an item hooks up
    ''' every handler that names the field in a Handles clause, and assigning another item or
    ''' Nothing first unhooks those handlers from the old one. Code outside the form can also read
    ''' or replace these items.
    ''' </summary>
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Suffixes 0 to 2 mark three parallel items, each its own field rather than one indexed
    ''' control; a shared handler must list each field in its Handles clause and can tell them apart
    ''' by the sender argument.
    ''' </summary>
    Public WithEvents _mnuUnit_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuUnit_2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider and cannot be selected, so it just splits
    ''' neighbouring items into groups; the same holds for the other separators declared below.
    ''' </summary>
    Public WithEvents es As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnucustomize As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndi As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The same per-field pattern as the items above, here with indices 0 to 2, so adding a fourth
    ''' item means a new field plus an entry in any Handles clause that covers the group.
    ''' </summary>
    Public WithEvents _mnuOilCoolerType_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOilCoolerType_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOilCoolerType_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOilCooler As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCalc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUSIndi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSideLoad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDropPress As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGasCooler As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIntCooler As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRef As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRefprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRTh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJHRf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRsTrq As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGD2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionA1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSelectModel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionA As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProtect As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEv As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOilCon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCoeff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRefpropB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOldSeries As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Only indices 0 and 1 exist for this pair, so code that picks an item by number has just two
    ''' valid values.
    ''' </summary>
    Public WithEvents _mnuValve_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuValve_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuVSetting As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Five items with indices 0 to 4, each wired separately like the groups above.
    ''' </summary>
    Public WithEvents _mnuPerformance_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPerformance_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPerformance_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPerformance_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPerformance_4 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPSetting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEdition As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCbtn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOperate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuManu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOil As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutFormProtect As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The final separator declared here, again only a visual divider.
    ''' </summary>
    Public WithEvents mnuF3 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
