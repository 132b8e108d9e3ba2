' Declares the KinsYper window as a Windows Forms form: it builds the form, releases its resources
' and holds references to its text boxes and picture boxes. The constructor's call to
' InitializeComponent is the only place shown that can assign the WithEvents fields, so they stay
' Nothing until it runs. Disposal follows the standard Form pattern: the components container is
' released only on an explicit dispose, and the base Form always does its own cleanup last.
Partial Public Class KinsYper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Visual Basic array bound is the upper index, so Cnt holds 31 bytes, indices 0 to 30, all
    ''' starting at zero.
    ''' </summary>
    Dim Cnt(30) As Byte

    ''' <summary>
    ''' InitializeComponent runs before the form is used, so any code that reads the control fields
    ''' must come after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True on an explicit Dispose call and False from the finalizer; managed
        ' objects such as components are touched only in the first case, since they may already be
        ' finalized in the second.
        If Disposing Then
            ' components can be Nothing when nothing has created the container, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called in both branches, so the base Form still releases its window handle and child
        ' controls even when components is Nothing or Disposing is False.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' Apo and Eos boxes come in pairs numbered 0 to 14. Because they are declared WithEvents,
    ''' assigning a new TextBox to a field moves any Handles-based event handlers onto the new
    ''' instance.
    ''' </summary>
    Public WithEvents Apo0 As System.Windows.Forms.TextBox
    Public WithEvents Eos0 As System.Windows.Forms.TextBox
    Public WithEvents Eos1 As System.Windows.Forms.TextBox
    Public WithEvents Apo1 As System.Windows.Forms.TextBox
    Public WithEvents Eos2 As System.Windows.Forms.TextBox
    Public WithEvents Apo2 As System.Windows.Forms.TextBox
    Public WithEvents Eos3 As System.Windows.Forms.TextBox
    Public WithEvents Apo3 As System.Windows.Forms.TextBox
    Public WithEvents Eos4 As System.Windows.Forms.TextBox
    Public WithEvents Apo4 As System.Windows.Forms.TextBox
    Public WithEvents Eos5 As System.Windows.Forms.TextBox
    Public WithEvents Apo5 As System.Windows.Forms.TextBox
    Public WithEvents Eos6 As System.Windows.Forms.TextBox
    Public WithEvents Apo6 As System.Windows.Forms.TextBox
    Public WithEvents Eos7 As System.Windows.Forms.TextBox
    Public WithEvents Apo7 As System.Windows.Forms.TextBox
    Public WithEvents Eos8 As System.Windows.Forms.TextBox
    Public WithEvents Apo8 As System.Windows.Forms.TextBox
    Public WithEvents Eos9 As System.Windows.Forms.TextBox
    Public WithEvents Apo9 As System.Windows.Forms.TextBox
    Public WithEvents Eos10 As System.Windows.Forms.TextBox
    Public WithEvents Apo10 As System.Windows.Forms.TextBox
    Public WithEvents Eos11 As System.Windows.Forms.TextBox
    Public WithEvents Apo11 As System.Windows.Forms.TextBox
    Public WithEvents Eos12 As System.Windows.Forms.TextBox
    Public WithEvents Apo12 As System.Windows.Forms.TextBox
    Public WithEvents Eos13 As System.Windows.Forms.TextBox
    Public WithEvents Apo13 As System.Windows.Forms.TextBox
    Public WithEvents Eos14 As System.Windows.Forms.TextBox
    Public WithEvents Apo14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the text boxes, these picture boxes are WithEvents, so click or other handlers can bind
    ''' to them through Handles clauses.
    ''' </summary>
    Public WithEvents PastePict As System.Windows.Forms.PictureBox
    Public WithEvents CopyPict As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SumYper0 and SumYper1 are a separate pair from the numbered Apo and Eos boxes.
    ''' </summary>
    Public WithEvents SumYper0 As System.Windows.Forms.TextBox
    Public WithEvents SumYper1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From here on, controls come in groups of one PictureBox (Cal) and three TextBoxes (Repo,
    ''' Oapo, Oeos) that share an index, declared from 14 downward.
    ''' </summary>
    Public WithEvents Cal14 As System.Windows.Forms.PictureBox
    Public WithEvents Repo14 As System.Windows.Forms.TextBox
    Public WithEvents Oapo14 As System.Windows.Forms.TextBox
    Public WithEvents Oeos14 As System.Windows.Forms.TextBox
    Public WithEvents Cal13 As System.Windows.Forms.PictureBox
    Public WithEvents Repo13 As System.Windows.Forms.TextBox
    Public WithEvents Oapo13 As System.Windows.Forms.TextBox
    Public WithEvents Oeos13 As System.Windows.Forms.TextBox
    Public WithEvents Cal12 As System.Windows.Forms.PictureBox
    Public WithEvents Repo12 As System.Windows.Forms.TextBox
    Public WithEvents Oapo12 As System.Windows.Forms.TextBox
    Public WithEvents Oeos12 As System.Windows.Forms.TextBox
    Public WithEvents Cal11 As System.Windows.Forms.PictureBox
    Public WithEvents Repo11 As System.Windows.Forms.TextBox
    Public WithEvents Oapo11 As System.Windows.Forms.TextBox
    Public WithEvents Oeos11 As System.Windows.Forms.TextBox
    Public WithEvents Cal10 As System.Windows.Forms.PictureBox
    Public WithEvents Repo10 As System.Windows.Forms.TextBox
    Public WithEvents Oapo10 As System.Windows.Forms.TextBox
    Public WithEvents Oeos10 As System.Windows.Forms.TextBox
    Public WithEvents Cal9 As System.Windows.Forms.PictureBox
    Public WithEvents Repo9 As System.Windows.Forms.TextBox
    Public WithEvents Oapo9 As System.Windows.Forms.TextBox
    Public WithEvents Oeos9 As System.Windows.Forms.TextBox
    Public WithEvents Cal8 As System.Windows.Forms.PictureBox
    Public WithEvents Repo8 As System.Windows.Forms.TextBox
    Public WithEvents Oapo8 As System.Windows.Forms.TextBox
    Public WithEvents Oeos8 As System.Windows.Forms.TextBox
    Public WithEvents Cal7 As System.Windows.Forms.PictureBox
    Public WithEvents Repo7 As System.Windows.Forms.TextBox
    Public WithEvents Oapo7 As System.Windows.Forms.TextBox
    Public WithEvents Oeos7 As System.Windows.Forms.TextBox
    Public WithEvents Cal6 As System.Windows.Forms.PictureBox
    Public WithEvents Repo6 As System.Windows.Forms.TextBox
    Public WithEvents Oapo6 As System.Windows.Forms.TextBox
    Public WithEvents Oeos6 As System.Windows.Forms.TextBox
    Public WithEvents Cal5 As System.Windows.Forms.PictureBox
    Public WithEvents Repo5 As System.Windows.Forms.TextBox
    Public WithEvents Oapo5 As System.Windows.Forms.TextBox
    Public WithEvents Oeos5 As System.Windows.Forms.TextBox
    Public WithEvents Cal4 As System.Windows.Forms.PictureBox
    Public WithEvents Repo4 As System.Windows.Forms.TextBox
    Public WithEvents Oapo4 As System.Windows.Forms.TextBox
    Public WithEvents Oeos4 As System.Windows.Forms.TextBox
    Public WithEvents Cal3 As System.Windows.Forms.PictureBox
    Public WithEvents Repo3 As System.Windows.Forms.TextBox
End Class
