Namespace My
    Friend Module Resources
        Friend ReadOnly Property Logo_SelectionTools As New Drawing.Icon(GetType(SelectionToolsPlugIn), "Logo_SelectionTools.ico")
    End Module
End Namespace
