''' <summary>
''' The folder tree of ExplorerStyleViewer, beside FileListView and MenuItemView; its selection
''' is meant for DirectoryTreeViewOnAfterSelect.
''' </summary>
Friend Class DirectoryTreeView
    Inherits System.Windows.Forms.TreeView
End Class
