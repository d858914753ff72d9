' Declares an empty ucItemLists class, with DevExpress editor and grid namespaces imported.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns


Class ucItemLists

End Class
