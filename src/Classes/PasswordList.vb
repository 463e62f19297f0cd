Namespace Passwordstate

    ''' <summary>
    ''' Every method opens its own connection through Common and runs on its own, with no
    ''' transaction around them. AddTreeViewStateRecord has to run before SynchronizeFolderAccess
    ''' and UpdateTreePath. Both of those find the list's folders through the NavigationTree row
    ''' that carries its PasswordListID, so without that row they add no access and give the list a
    ''' path of just "\" and its name.
    ''' </summary>
    Public Class PasswordList

        ' The folder nodes above a password list's node, nearest first (Depth 1); the root (0) ends them.
        Private Const FoldersAbove As String = "WITH RECURSIVE Above(NodeID, Depth) AS (" &
            "SELECT ParentNodeID, 1 FROM NavigationTree WHERE PasswordListID = @PasswordListID " &
            "UNION ALL SELECT n.ParentNodeID, a.Depth + 1 FROM NavigationTree n JOIN Above a ON n.NodeID = a.NodeID) "

        ' Stores a new password list made from a template, with the template's settings, and gives its creator Admin rights on it.
        Public Shared Function AddPasswordListFromWizard(ByVal boolPrivate As Boolean, ByVal strPasswordListTemplateID As String, ByVal strPasswordList As String, ByVal strDescription As String, ByVal strImageFileName As String, ByVal strFirstName As String, ByVal strSurname As String, ByVal strUserID As String, ByVal strSiteID As String) As Integer
            ' The new row copies the template's ID, ShowURL and ShowNotes. If no template has that
            ' ID, the SELECT yields nothing and no row is stored. On this fresh connection
            ' last_insert_rowid() then gives 0. CInt throws an OverflowException for an ID above
            ' Integer's range.
            Dim intPasswordListID As Integer = CInt(Common.ExecuteSQL("INSERT INTO PasswordLists (PasswordList, Description, ImageFileName, Private, SiteID, PasswordListTemplateID, ShowURL, ShowNotes) " &
                "SELECT @PasswordList, @Description, @ImageFileName, @Private, @SiteID, PasswordListTemplateID, ShowURL, ShowNotes FROM PasswordListTemplates WHERE PasswordListTemplateID = @PasswordListTemplateID; " &
                "SELECT last_insert_rowid();",
                New SqliteParameter("@PasswordList", strPasswordList), New SqliteParameter("@Description", strDescription), New SqliteParameter("@ImageFileName", strImageFileName),
                New SqliteParameter("@Private", boolPrivate), New SqliteParameter("@SiteID", strSiteID), New SqliteParameter("@PasswordListTemplateID", strPasswordListTemplateID)))

            ' The stored Name joins the two names with one space: "First" and "Surname" give
            ' "First Surname".
            Common.ExecuteSQL("INSERT INTO PasswordListPermissions (PasswordListID, UserID, Name, Permission) VALUES (@PasswordListID, @UserID, @Name, 'Admin')",
                New SqliteParameter("@PasswordListID", intPasswordListID), New SqliteParameter("@UserID", strUserID), New SqliteParameter("@Name", strFirstName & " " & strSurname))

            ' The ID returned is the one the later calls in this class take for the list.
            Return intPasswordListID
        End Function

        ' Puts the password list into the navigation tree under the folder node strParentNodeID ("0" or "" for the root).
        Public Shared Sub AddTreeViewStateRecord(ByVal intPasswordListID As Integer, ByVal strParentNodeID As String)
            ' An empty parent ID becomes "0", so a list at the root gets ParentNodeID 0, where the
            ' FoldersAbove walk stops.
            Common.ExecuteSQL("INSERT INTO NavigationTree (ParentNodeID, PasswordListID) VALUES (@ParentNodeID, @PasswordListID)",
                New SqliteParameter("@ParentNodeID", If(strParentNodeID = "", "0", strParentNodeID)), New SqliteParameter("@PasswordListID", intPasswordListID))
        End Sub

        ' Gives every user with rights on the password list access to each folder above it that they can't reach yet.
        Public Shared Sub SynchronizeFolderAccess(ByVal intPasswordListID As Integer)
            ' FoldersAbove ends with its WITH clause, so it must be the prefix of the statement
            ' that reads Above. Joining NavigationTree keeps only nodes that exist, so the root 0
            ' drops out when no node has that ID. Every user with a permission row on the list is
            ' paired with every folder above it. NOT EXISTS skips pairs already stored, so a
            ' second call adds nothing. Example: a list under node 2, whose parent is 1, whose
            ' parent is 0, adds access to nodes 1 and 2.
            Common.ExecuteSQL(FoldersAbove & "INSERT INTO FolderPermissions (NodeID, UserID) " &
                "SELECT n.NodeID, p.UserID FROM Above a JOIN NavigationTree n ON n.NodeID = a.NodeID JOIN PasswordListPermissions p ON p.PasswordListID = @PasswordListID " &
                "WHERE NOT EXISTS (SELECT 1 FROM FolderPermissions f WHERE f.NodeID = n.NodeID AND f.UserID = p.UserID)",
                New SqliteParameter("@PasswordListID", intPasswordListID))
        End Sub

        ' Stores the password list's path in the tree: the names of the folders above it, then its own.
        Public Shared Sub UpdateTreePath(ByVal intPasswordListID As Integer)
            ' Stays "" for a list at the root, which then gets the path "\" and its name.
            Dim strTreePath As String = ""

            ' Depth DESC puts the farthest folder first. For a list under Servers (Depth 1) in
            ' Infrastructure (Depth 2), the rows come back as Infrastructure, then Servers.
            Using dt As DataTable = Common.QueryDataTable(FoldersAbove & "SELECT n.FolderName FROM Above a JOIN NavigationTree n ON n.NodeID = a.NodeID ORDER BY a.Depth DESC",
                New SqliteParameter("@PasswordListID", intPasswordListID))
                For Each row As DataRow In dt.Rows
                    ' Each folder adds a backslash and then its name, giving
                    ' "\Infrastructure\Servers".
                    strTreePath = strTreePath & "\" & row("FolderName")
                Next
            End Using

            ' The list's own name is appended in SQL from the stored row, e.g.
            ' "\Infrastructure\Servers" becomes "\Infrastructure\Servers\Web Server Logins".
            ' SQLite treats '\' as a plain backslash.
            Common.ExecuteSQL("UPDATE PasswordLists SET TreePath = @TreePath || '\' || PasswordList WHERE PasswordListID = @PasswordListID",
                New SqliteParameter("@TreePath", strTreePath), New SqliteParameter("@PasswordListID", intPasswordListID))
        End Sub

        ''' <summary>
        ''' Records whether one tree node is shown expanded. A NodeID that matches no row changes
        ''' nothing and raises no error.
        ''' </summary>
        Public Shared Sub UpdateTreeViewExpandStatus(ByVal strNodeID As String, ByVal boolExpanded As Boolean)
            Common.ExecuteSQL("UPDATE NavigationTree SET Expanded = @Expanded WHERE NodeID = @NodeID",
                New SqliteParameter("@Expanded", boolExpanded), New SqliteParameter("@NodeID", strNodeID))
        End Sub

        Public Shared Sub LinkPasswordListToTemplate(ByVal strPasswordListTemplateID As String, ByVal strPasswordListID As String, ByVal strPasswordList As String, ByVal boolLinked As Boolean, ByVal boolPrivate As Boolean)
            ' Stores one link row with the template ID, the list ID and name, and the Linked and
            ' Private flags exactly as given. Nothing here checks for a link that is already
            ' stored.
            Common.ExecuteSQL("INSERT INTO PasswordListTemplateLinks (PasswordListTemplateID, PasswordListID, PasswordList, Linked, Private) VALUES (@PasswordListTemplateID, @PasswordListID, @PasswordList, @Linked, @Private)",
                New SqliteParameter("@PasswordListTemplateID", strPasswordListTemplateID), New SqliteParameter("@PasswordListID", strPasswordListID),
                New SqliteParameter("@PasswordList", strPasswordList), New SqliteParameter("@Linked", boolLinked), New SqliteParameter("@Private", boolPrivate))
        End Sub

    End Class

End Namespace
