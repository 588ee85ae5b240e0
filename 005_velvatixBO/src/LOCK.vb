''' <summary>
''' Record locks in velvatix_LOCKS, keyed by class name and the hash of the record id, and owned by a
''' user code.
''' </summary>
Public Class LOCK

    ''' <summary>
    ''' A null object counts as locked successfully and leaves LockedBy unchanged. The lock identity
    ''' is the runtime type's full name plus the object's ToString, so two instances with equal
    ''' ToString text share one lock.
    ''' </summary>
    Public Shared Function LockObject(ByVal pObj As Object, ByRef LockedBy As String) As Boolean
        If pObj Is Nothing Then Return True
        Dim className As String = pObj.GetType.ToString
        Dim obId As String = pObj.ToString
        Return LockObjectById(obId, className, LockedBy)
    End Function

    ''' <summary>
    ''' The id is stored only as its Integer hash, so two ids with the same hash in one class share
    ''' a row. Returns True when the current user now holds the lock, either already or by a new
    ''' insert; otherwise returns False with LockedBy set to the other owner.
    ''' </summary>
    Public Shared Function LockObjectById(ByVal pObjId As String, ByVal className As String, ByRef LockedBy As String) As Boolean
        Dim hc As Integer = pObjId.GetHashCode
        Dim currentUser As String = velvatix.Helper.Context.velvatixContext.CurrentUserCode
        Dim ExistingUser As String = String.Empty
        ' A lock the current user already owns is re-entrant: the method returns True and writes
        ' no second row.
        If IsLockedByID(pObjId, className, ExistingUser) Then
            If Not ExistingUser = currentUser Then
                LockedBy = ExistingUser
                Return False
            Else
                LockedBy = currentUser
                Return True
            End If
        End If

        ' record doesn't exist, create a lock record and return true
        Dim sqlText = New XElement("Script",
        "INSERT INTO [dbo].[velvatix_LOCKS] ([CLASS_NAME],[HASH],[USER_ID]) VALUES ('", If(className, String.Empty).Replace("'", "''"), "',", hc, ",'", If(currentUser, String.Empty).Replace("'", "''"), "')").Value.Trim
        ' XElement.Value joins the content pieces into the SQL text. Quotes in string values are
        ' doubled, and the hash goes in as a bare number.
        SQLCommander.RunInsertUpdate(sqlText, "", 0)
        LockedBy = currentUser
        Return True
    End Function
    ''' <summary>
    ''' Unlike LockObject, which returns True for a null object, this returns False.
    ''' </summary>
    Public Shared Function IsLocked(ByVal pObj As Object, ByRef LockedBy As String) As Boolean
        If pObj Is Nothing Then Return False
        Dim className As String = pObj.GetType.ToString
        Dim obId As String = pObj.ToString
        Return IsLockedByID(obId, className, LockedBy)
    End Function

    Public Shared Function IsLockedByID(ByVal pObjId As String, ByVal className As String, ByRef LockedBy As String) As Boolean

        Dim hc As Integer = pObjId.GetHashCode
        Dim sqlText = (New XElement("Script",
            "SELECT USER_ID FROM [dbo].[velvatix_LOCKS] WHERE [CLASS_NAME]='", If(className, String.Empty).Replace("'", "''"), "' AND [HASH]=", hc)).Value.Trim
        Dim dbUser = SQLCommander.GetScalarString(sqlText, "")

        ' An empty or null scalar means not locked. That covers both a missing row and a row whose
        ' USER_ID is blank.
        If Not String.IsNullOrEmpty(dbUser) Then
            LockedBy = dbUser
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Removes every lock the user holds on the class, not just one record, and returns whatever
    ''' RunInsertUpdate reports.
    ''' </summary>
    Public Shared Function UnLockUser(ByVal pUser As String, ByVal ClassName As String) As Integer
        Dim sqlText = New XElement("Script", "DELETE [dbo].[velvatix_LOCKS] WHERE [CLASS_NAME]='", If(ClassName, String.Empty).Replace("'", "''"), "' AND [USER_ID]='", If(pUser, String.Empty).Replace("'", "''"), "'").Value.Trim
        Return SQLCommander.RunInsertUpdate(sqlText, "", 0)
    End Function
    ''' <summary>
    ''' Drops every user's locks for the class.
    ''' </summary>
    Public Shared Function UnLockClass(ByVal ClassName As String) As Integer

        Dim sqlText = New XElement("Script", "DELETE [dbo].[velvatix_LOCKS] WHERE [CLASS_NAME]='", If(ClassName, String.Empty).Replace("'", "''"), "'").Value.Trim
        Return SQLCommander.RunInsertUpdate(sqlText, "", 0)

    End Function
    ''' <summary>
    ''' Releases all of the current user's locks on the object's type, not only this object's lock.
    ''' Returns -1 for null.
    ''' </summary>
    Public Shared Function UnLock(ByVal pObj As Object) As Integer

        If pObj Is Nothing Then Return -1
        Dim currentUser As String = velvatix.Helper.Context.velvatixContext.CurrentUserCode
        Return UnLockUser(currentUser, pObj.GetType.ToString)

    End Function

    ''' <summary>
    ''' Deletes the lock on this one object whatever user owns it, by hashing ToString the same way
    ''' LockObject does.
    ''' </summary>
    Public Shared Function ForceUnLockObject(ByVal pObj As Object) As Integer

        If pObj Is Nothing Then Return -1
        Dim hc As Integer = pObj.ToString.GetHashCode
        Dim className As String = pObj.GetType.ToString
        Dim sqlText = New XElement("Script", "DELETE [dbo].[velvatix_LOCKS] WHERE [HASH]=", hc, " AND [CLASS_NAME]='", If(className, String.Empty).Replace("'", "''"), "'").Value.Trim

        Return SQLCommander.RunInsertUpdate(sqlText, "", 0)

    End Function

End Class
