<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHintergrund
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHintergrund))
        Me.mnuHaupt = New System.Windows.Forms.MenuStrip()
        Me.mnuDatei = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpeichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpeichernUnter = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuSepSpezial = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmnuAuslesenSpezial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSprache = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuEn = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuFr = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuEs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuIt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInhalt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSuchen = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmnuHaupt = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmnuNeu = New System.Windows.Forms.ToolStripButton()
        Me.tsmnuÖffnen = New System.Windows.Forms.ToolStripButton()
        Me.tsmnuSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.tsmnuDrucken = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmmRead = New System.Windows.Forms.ToolStripButton()
        Me.tsmmDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsmmSet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOptionen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDe = New System.Windows.Forms.ToolStripButton()
        Me.tsmEn = New System.Windows.Forms.ToolStripButton()
        Me.tsmFr = New System.Windows.Forms.ToolStripButton()
        Me.tsmEs = New System.Windows.Forms.ToolStripButton()
        Me.tsmIt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmnuHilfe = New System.Windows.Forms.ToolStripButton()
        Me.dlgSpeichern = New System.Windows.Forms.SaveFileDialog()
        Me.TopMostTimer = New System.Windows.Forms.Timer(Me.components)
        Me.dlgDateiPfad = New System.Windows.Forms.OpenFileDialog()
        Me.meineHilfe = New System.Windows.Forms.HelpProvider()
        Me.SpezialTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mnuHaupt.SuspendLayout()
        Me.tsmnuHaupt.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuHaupt
        '
        Me.mnuHaupt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatei, Me.mnuExtras, Me.mnuSprache, Me.mnuHilfe})
        resources.ApplyResources(Me.mnuHaupt, "mnuHaupt")
        Me.mnuHaupt.Name = "mnuHaupt"
        Me.meineHilfe.SetShowHelp(Me.mnuHaupt, CType(resources.GetObject("mnuHaupt.ShowHelp"), Boolean))
        '
        'mnuDatei
        '
        Me.mnuDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNeu, Me.mnuÖffnen, Me.toolStripSeparator, Me.mnuSpeichern, Me.mnuSpeichernUnter, Me.toolStripSeparator1, Me.mnuDrucken, Me.toolStripSeparator2, Me.mnuBeenden})
        Me.mnuDatei.Name = "mnuDatei"
        resources.ApplyResources(Me.mnuDatei, "mnuDatei")
        '
        'mnuNeu
        '
        resources.ApplyResources(Me.mnuNeu, "mnuNeu")
        Me.mnuNeu.Name = "mnuNeu"
        '
        'mnuÖffnen
        '
        resources.ApplyResources(Me.mnuÖffnen, "mnuÖffnen")
        Me.mnuÖffnen.Name = "mnuÖffnen"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'mnuSpeichern
        '
        resources.ApplyResources(Me.mnuSpeichern, "mnuSpeichern")
        Me.mnuSpeichern.Name = "mnuSpeichern"
        '
        'mnuSpeichernUnter
        '
        resources.ApplyResources(Me.mnuSpeichernUnter, "mnuSpeichernUnter")
        Me.mnuSpeichernUnter.Name = "mnuSpeichernUnter"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        resources.ApplyResources(Me.toolStripSeparator1, "toolStripSeparator1")
        '
        'mnuDrucken
        '
        resources.ApplyResources(Me.mnuDrucken, "mnuDrucken")
        Me.mnuDrucken.Name = "mnuDrucken"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        resources.ApplyResources(Me.toolStripSeparator2, "toolStripSeparator2")
        '
        'mnuBeenden
        '
        Me.mnuBeenden.Name = "mnuBeenden"
        resources.ApplyResources(Me.mnuBeenden, "mnuBeenden")
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionen, Me.ToolStripSeparator6, Me.mnuRead, Me.mnuDelete, Me.mnuSet, Me.tsmnuSepSpezial, Me.tsmnuAuslesenSpezial})
        Me.mnuExtras.Name = "mnuExtras"
        resources.ApplyResources(Me.mnuExtras, "mnuExtras")
        '
        'mnuOptionen
        '
        Me.mnuOptionen.Image = My.Resources.Resources.gear
        Me.mnuOptionen.Name = "mnuOptionen"
        resources.ApplyResources(Me.mnuOptionen, "mnuOptionen")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'mnuRead
        '
        Me.mnuRead.Image = My.Resources.Resources.downLoad
        Me.mnuRead.Name = "mnuRead"
        resources.ApplyResources(Me.mnuRead, "mnuRead")
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = My.Resources.Resources.cross
        Me.mnuDelete.Name = "mnuDelete"
        resources.ApplyResources(Me.mnuDelete, "mnuDelete")
        '
        'mnuSet
        '
        Me.mnuSet.Image = My.Resources.Resources.clock__pencil
        Me.mnuSet.Name = "mnuSet"
        resources.ApplyResources(Me.mnuSet, "mnuSet")
        '
        'tsmnuSepSpezial
        '
        Me.tsmnuSepSpezial.Name = "tsmnuSepSpezial"
        resources.ApplyResources(Me.tsmnuSepSpezial, "tsmnuSepSpezial")
        '
        'tsmnuAuslesenSpezial
        '
        Me.tsmnuAuslesenSpezial.Name = "tsmnuAuslesenSpezial"
        resources.ApplyResources(Me.tsmnuAuslesenSpezial, "tsmnuAuslesenSpezial")
        '
        'mnuSprache
        '
        Me.mnuSprache.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmnuDe, Me.tsmnuEn, Me.tsmnuFr, Me.tsmnuEs, Me.tsmnuIt})
        Me.mnuSprache.Name = "mnuSprache"
        resources.ApplyResources(Me.mnuSprache, "mnuSprache")
        '
        'tsmnuDe
        '
        Me.tsmnuDe.Name = "tsmnuDe"
        resources.ApplyResources(Me.tsmnuDe, "tsmnuDe")
        '
        'tsmnuEn
        '
        Me.tsmnuEn.Name = "tsmnuEn"
        resources.ApplyResources(Me.tsmnuEn, "tsmnuEn")
        '
        'tsmnuFr
        '
        resources.ApplyResources(Me.tsmnuFr, "tsmnuFr")
        Me.tsmnuFr.Name = "tsmnuFr"
        '
        'tsmnuEs
        '
        Me.tsmnuEs.Name = "tsmnuEs"
        resources.ApplyResources(Me.tsmnuEs, "tsmnuEs")
        '
        'tsmnuIt
        '
        resources.ApplyResources(Me.tsmnuIt, "tsmnuIt")
        Me.tsmnuIt.Name = "tsmnuIt"
        '
        'mnuHilfe
        '
        Me.mnuHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInhalt, Me.mnuIndex, Me.mnuSuchen, Me.toolStripSeparator5, Me.mnuInfo})
        Me.mnuHilfe.Name = "mnuHilfe"
        resources.ApplyResources(Me.mnuHilfe, "mnuHilfe")
        '
        'mnuInhalt
        '
        Me.mnuInhalt.Name = "mnuInhalt"
        resources.ApplyResources(Me.mnuInhalt, "mnuInhalt")
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        resources.ApplyResources(Me.mnuIndex, "mnuIndex")
        '
        'mnuSuchen
        '
        Me.mnuSuchen.Name = "mnuSuchen"
        resources.ApplyResources(Me.mnuSuchen, "mnuSuchen")
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        resources.ApplyResources(Me.toolStripSeparator5, "toolStripSeparator5")
        '
        'mnuInfo
        '
        Me.mnuInfo.Name = "mnuInfo"
        resources.ApplyResources(Me.mnuInfo, "mnuInfo")
        '
        'tsmnuHaupt
        '
        Me.tsmnuHaupt.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsmnuHaupt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.tsmnuNeu, Me.tsmnuÖffnen, Me.tsmnuSpeichern, Me.tsmnuDrucken, Me.toolStripSeparator7, Me.tsmmRead, Me.tsmmDelete, Me.tsmmSet, Me.ToolStripSeparator8, Me.tsmOptionen, Me.ToolStripSeparator3, Me.tsmDe, Me.tsmEn, Me.tsmFr, Me.tsmEs, Me.tsmIt, Me.ToolStripSeparator9, Me.tsmnuHilfe})
        resources.ApplyResources(Me.tsmnuHaupt, "tsmnuHaupt")
        Me.tsmnuHaupt.Name = "tsmnuHaupt"
        Me.meineHilfe.SetShowHelp(Me.tsmnuHaupt, CType(resources.GetObject("tsmnuHaupt.ShowHelp"), Boolean))
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tsmnuNeu
        '
        Me.tsmnuNeu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmnuNeu, "tsmnuNeu")
        Me.tsmnuNeu.Name = "tsmnuNeu"
        '
        'tsmnuÖffnen
        '
        Me.tsmnuÖffnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmnuÖffnen, "tsmnuÖffnen")
        Me.tsmnuÖffnen.Name = "tsmnuÖffnen"
        '
        'tsmnuSpeichern
        '
        Me.tsmnuSpeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmnuSpeichern, "tsmnuSpeichern")
        Me.tsmnuSpeichern.Name = "tsmnuSpeichern"
        '
        'tsmnuDrucken
        '
        Me.tsmnuDrucken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmnuDrucken, "tsmnuDrucken")
        Me.tsmnuDrucken.Name = "tsmnuDrucken"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        resources.ApplyResources(Me.toolStripSeparator7, "toolStripSeparator7")
        '
        'tsmmRead
        '
        Me.tsmmRead.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmmRead.Image = My.Resources.Resources.downLoad
        resources.ApplyResources(Me.tsmmRead, "tsmmRead")
        Me.tsmmRead.Name = "tsmmRead"
        '
        'tsmmDelete
        '
        Me.tsmmDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmmDelete.Image = My.Resources.Resources.cross
        resources.ApplyResources(Me.tsmmDelete, "tsmmDelete")
        Me.tsmmDelete.Name = "tsmmDelete"
        '
        'tsmmSet
        '
        Me.tsmmSet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmmSet.Image = My.Resources.Resources.clock__pencil
        resources.ApplyResources(Me.tsmmSet, "tsmmSet")
        Me.tsmmSet.Name = "tsmmSet"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'tsmOptionen
        '
        Me.tsmOptionen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmOptionen.Image = My.Resources.Resources.gear
        resources.ApplyResources(Me.tsmOptionen, "tsmOptionen")
        Me.tsmOptionen.Name = "tsmOptionen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'tsmDe
        '
        Me.tsmDe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmDe.Image = My.Resources.Resources.de
        resources.ApplyResources(Me.tsmDe, "tsmDe")
        Me.tsmDe.Name = "tsmDe"
        '
        'tsmEn
        '
        Me.tsmEn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmEn.Image = My.Resources.Resources.en
        resources.ApplyResources(Me.tsmEn, "tsmEn")
        Me.tsmEn.Name = "tsmEn"
        '
        'tsmFr
        '
        Me.tsmFr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmFr, "tsmFr")
        Me.tsmFr.Image = My.Resources.Resources.fr
        Me.tsmFr.Name = "tsmFr"
        '
        'tsmEs
        '
        Me.tsmEs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmEs.Image = My.Resources.Resources.es
        resources.ApplyResources(Me.tsmEs, "tsmEs")
        Me.tsmEs.Name = "tsmEs"
        '
        'tsmIt
        '
        Me.tsmIt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmIt, "tsmIt")
        Me.tsmIt.Image = My.Resources.Resources.it
        Me.tsmIt.Name = "tsmIt"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'tsmnuHilfe
        '
        Me.tsmnuHilfe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsmnuHilfe, "tsmnuHilfe")
        Me.tsmnuHilfe.Name = "tsmnuHilfe"
        '
        'dlgSpeichern
        '
        Me.dlgSpeichern.DefaultExt = "xls"
        Me.dlgSpeichern.FileName = "TP62"
        resources.ApplyResources(Me.dlgSpeichern, "dlgSpeichern")
        Me.dlgSpeichern.InitialDirectory = "C:\TP62\"
        '
        'TopMostTimer
        '
        Me.TopMostTimer.Interval = 1000
        '
        'dlgDateiPfad
        '
        Me.dlgDateiPfad.CheckFileExists = False
        Me.dlgDateiPfad.FileName = "*.xls"
        resources.ApplyResources(Me.dlgDateiPfad, "dlgDateiPfad")
        Me.dlgDateiPfad.InitialDirectory = "C:\TP62\"
        '
        'meineHilfe
        '
        resources.ApplyResources(Me.meineHilfe, "meineHilfe")
        '
        'SpezialTimer
        '
        Me.SpezialTimer.Interval = 60000
        '
        'frmHintergrund
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tsmnuHaupt)
        Me.Controls.Add(Me.mnuHaupt)
        Me.DoubleBuffered = True
        Me.meineHilfe.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuHaupt
        Me.Name = "frmHintergrund"
        Me.meineHilfe.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.mnuHaupt.ResumeLayout(False)
        Me.mnuHaupt.PerformLayout()
        Me.tsmnuHaupt.ResumeLayout(False)
        Me.tsmnuHaupt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuHaupt As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuÖffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSpeichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpeichernUnter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDrucken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInhalt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSuchen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuHaupt As System.Windows.Forms.ToolStrip
    Friend WithEvents tsmnuNeu As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmnuÖffnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmnuSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmnuDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmnuHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmnuSepSpezial As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuDe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuEn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuFr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuEs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgSpeichern As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsmnuIt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmDe As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmEn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmFr As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmEs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TopMostTimer As System.Windows.Forms.Timer
    Friend WithEvents dlgDateiPfad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents meineHilfe As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmnuAuslesenSpezial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpezialTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOptionen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmmRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmmDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmmSet As System.Windows.Forms.ToolStripButton

End Class
