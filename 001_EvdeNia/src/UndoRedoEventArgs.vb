''' <summary>
''' Implements a typical EventArgs but holds the current Item
''' </summary>
''' <remarks>User interfaces or other users of the UndoRedoCollection(s) need perform no direct action, however they may wish to make use of any event handlers for notification</remarks>
Public Class UndoRedoEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' This is set only by the constructor, so handlers cannot replace the item.
    ''' </summary>
    Public ReadOnly Property CurrentItem As Object

    ''' <summary>
    ''' Creates a UndoRedoEventArgs object, passing in a reference to the current item.
    ''' </summary>
    ''' <param name="currentItem">The object to associate with the Undo/Redo which you may use should you handle the event.</param>
    ''' <remarks>This forms part of the UndoRedoCollection. The UndoRedoEventArgs object should not be created outside the Undo/Redo classes, nor should any event handlers remain attached to these classes for long.</remarks>
    Public Sub New(currentItem As Object)
        MyBase.New()
        ' This is the read-only property's backing field. Nothing is stored as given.
        _CurrentItem = currentItem
    End Sub
End Class
