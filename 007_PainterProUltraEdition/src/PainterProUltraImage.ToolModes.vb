' Connects the form's tool buttons and Tools menu items to mode-switching methods declared
' elsewhere in the partial class. Each Click handler ignores its sender and arguments and makes
' one call, so its behaviour rests entirely on the method it calls. A button and a menu item that
' call the same method select the same mode, which keeps the toolbar and the menu from drifting
' apart.
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO

Partial Public Class PainterProUltraImage
  Inherits System.Windows.Forms.Form

#Region "Tool Modes"

  ''' <summary>
  ''' The eraser button has no mode method of its own: it calls AlphaBrushMode, the same method the
  ''' Alpha Brush menu item calls, so any change to that method changes both.
  ''' </summary>
  Private Sub EraserModeCmd_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles EraserModeCmd.Click

    AlphaBrushMode()

  End Sub

  ''' <summary>
  ''' GradientMode is also called from the Tools menu handler below, so the button and the menu
  ''' share one code path.
  ''' </summary>
  Private Sub GradientModeCmd_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
            Handles GradientModeCmd.Click
    GradientMode()
  End Sub

  ''' <summary>
  ''' SelectionMode is likewise shared with the Selection menu item.
  ''' </summary>
  Private Sub SelectionModeCmd_Click( _
                  ByVal sender As System.Object, _
                  ByVal e As System.EventArgs) _
          Handles SelectionModeCmd.Click
    SelectionMode()
  End Sub

#End Region

#Region "Tools Menu Handlers"
  ''' <summary>
  ''' Runs for BrushToolStripMenuItem. The Handles clause, not this method's name, decides which
  ''' click reaches it, so renaming the menu item means updating that clause.
  ''' </summary>
  Private Sub BrushModeToolStripMenuItem_Click( _
                 ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) _
             Handles BrushToolStripMenuItem.Click
    BrushMode()
  End Sub

  Private Sub GradientToolStripMenuItem_Click( _
                 ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) _
             Handles GradientToolStripMenuItem.Click
    GradientMode()
  End Sub

  ''' <summary>
  ''' Pencil, spray can, colour thief, text, hatching, texture, shape and lasso modes are reached in
  ''' this file only through these menu handlers, with no toolbar button.
  ''' </summary>
  Private Sub PencilToolStripMenuItem_Click( _
                 ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) _
             Handles PencilToolStripMenuItem.Click
    PencilMode()
  End Sub

  Private Sub SprayCanToolStripMenuItem_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
            Handles SprayCanToolStripMenuItem.Click
    SprayCanMode()

  End Sub

  Private Sub ColourThiefToolStripMenuItem_Click( _
                 ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) _
             Handles ColourThiefToolStripMenuItem.Click
    ColourThiefMode()

  End Sub

  Private Sub SelectionToolStripMenuItem_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
            Handles SelectionToolStripMenuItem.Click
    SelectionMode()

  End Sub

  Private Sub TextToolStripMenuItem_Click( _
              ByVal sender As System.Object, _
              ByVal e As System.EventArgs) _
          Handles TextToolStripMenuItem.Click
    TextMode()

  End Sub

  Private Sub HatchingToolStripMenuItem_Click( _
                   ByVal sender As System.Object, _
                   ByVal e As System.EventArgs) _
               Handles HatchingToolStripMenuItem.Click
    HatchingMode()

  End Sub

  Private Sub TextureToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) _
            Handles TextureToolStripMenuItem.Click
    TextureMode()

  End Sub

  Private Sub ShapeToolStripMenuItem_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
          Handles ShapeToolStripMenuItem.Click
    ShapeMode()

  End Sub

  Private Sub LassoToolStripMenuItem_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
        Handles LassoToolStripMenuItem.Click
    LassoMode()

  End Sub

  ''' <summary>
  ''' The second route to AlphaBrushMode, alongside the eraser button above.
  ''' </summary>
  Private Sub AlphaBrushToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) _
      Handles AlphaBrushToolStripMenuItem.Click
    AlphaBrushMode()

  End Sub


#End Region

End Class
