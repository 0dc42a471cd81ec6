' Designer-side half of a Windows Forms replay browser that declares the form's controls: image
' lists and a tooltip, list view columns, a players list with its own context menu, replay context
' menus for playing, renaming, rating, copying, deleting, moving and info, status bar labels with
' a progress bar, and a save dialog. The constructor builds the controls through
' InitializeComponent. Dispose releases the shared components container before handing off to the
' base form. Two public Boolean flags, both False at construction, carry shared working state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReplays
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeNodeImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ListViewLargeImageList As System.Windows.Forms.ImageList

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so any method with a Handles clause on one of
    ''' them receives its events. Assigning a new instance to a field moves those handlers onto the
    ''' new control automatically.
    ''' </summary>
    Friend WithEvents tsTableNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsTileView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents picMapImage As System.Windows.Forms.PictureBox
    Friend WithEvents chPlayer As System.Windows.Forms.ColumnHeader
    Friend WithEvents chReplay As System.Windows.Forms.ColumnHeader
    Friend WithEvents chArmies As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMapName As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsLabelGameType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabelGameTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabelGameRate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ReplayListViewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListViewSmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents lvPlayers As System.Windows.Forms.ListView
    Friend WithEvents cmPlayersList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPlayersIPLookUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsLabelGameMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmReplays As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPlayReplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextPlayReplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuContextRenameAutomatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRenameManual As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The rating submenu offers a no-rating item and items numbered 1 through 10. Each is its own
    ''' field, so handlers that tell the choices apart must check which item raised the event.
    ''' </summary>
    Friend WithEvents mnuContextRating As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextNoRating As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextRating10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuContextCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuContextInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRenameManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRenameAutomatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdvMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextAdvMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' These plain public fields are set to False before the constructor body runs. Any code
    ''' holding the form can change them, and reads and writes raise no notification.
    ''' </summary>
    Public RenamingInProgess As Boolean = False
    Public IsWorking As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it does.
    ''' Any setup that touches a control has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Le formulaire remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components container
        ' throws. Without it, the form's window handle and child controls could be left
        ' unreleased.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched. Components is Nothing when no component needing disposal was
            ' registered, so the check also avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls that the
            ' form owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
