' Declares the Main form's status flags and its menu-item fields, and builds and tears down the
' form. Construction runs InitializeComponent first, and Dispose releases the component container
' only on an explicit dispose before the base Form releases its own resources. Every field here is
' Public, so any code holding the form reads and sets them directly.
#Region "Imports"

#End Region

Partial Public Class Main
  Inherits System.Windows.Forms.Form

#Region "Windows 管理"
  ''' <summary>
  ''' Starts False on every new instance, and any code holding the form can read or reset it.
  ''' </summary>
  Public HasFormBeenLoaded As Boolean = False
  ''' <summary>
  ''' Also starts False on each new instance and is kept apart from the load flag, so code can tell
  ''' loading and activation apart.
  ''' </summary>
  Public HasFormBeenActivatedOnce As Boolean = False
#End Region

  ''' <summary>
  ''' Ones(1) gives an upper bound of 1, so the array holds two elements, indices 0 and 1, both
  ''' False at construction; Ones(2) would throw IndexOutOfRangeException.
  ''' </summary>
  Public Ones(1) As Boolean

  ''' <summary>
  ''' DebuggerNonUserCode makes the debugger step over this constructor. The WithEvents fields below
  ''' stay Nothing until something assigns them, so code must not touch them before
  ''' InitializeComponent has run.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form 覆寫 Dispose 以清除元件清單。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
    ' Disposing is True only on an explicit Dispose call. On the finalizer path, managed objects
    ' may already be finalized, so the container is left alone.
    If Disposing Then
      ' components is Nothing when no container was ever created, and this check keeps that case
      ' from throwing NullReferenceException.
      If components IsNot Nothing Then
        components.Dispose()
      End If
    End If
    ' Runs on both paths, and last, so the base Form releases its window handle and child controls
    ' after the container is gone; skipping it would leave those resources held.
    MyBase.Dispose(Disposing)
  End Sub

    ''' <summary>
    ''' WithEvents means assigning an item wires up any handler declared with Handles for that
    ''' field. Reassigning it moves those handlers to the new object, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Public WithEvents Mn1101 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1102 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1104 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1105 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1106 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1107 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1108 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1109 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1110 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn1111 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared like the numbered items; because it is Public, other code can enable, hide or check
    ''' it directly.
    ''' </summary>
    Public WithEvents MainMnu1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn211 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn212 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22220 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22223 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22224 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222410 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222411 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222412 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222413 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222414 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222415 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222416 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222417 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222418 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222419 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222420 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222421 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222422 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222423 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222424 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn222425 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22225 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn224270 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn224271 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22226 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn225280 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn225281 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn225282 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22227 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22228 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22229 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn223450 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn223451 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn223452 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22230 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22231 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22232 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22233 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn22234 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn213 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn230426 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn230427 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn230428 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23238 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn231430 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn231431 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn231432 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn231433 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23239 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn232440 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn232441 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn232442 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn232443 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn232445 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23240 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23241 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23242 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23245 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23246 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23247 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23248 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23249 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23250 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23251 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mn23252 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Last of the menu-item fields. A Handles clause naming an item compiles only if that item is
    ''' declared here with WithEvents, so a new menu item needs its field added to this list.
    ''' </summary>
    Public WithEvents Mn23253 As System.Windows.Forms.ToolStripMenuItem

End Class
