''' <summary>
''' Global time delay utility. ModCommon creates it as Pause; nothing calls a member of it yet.
''' </summary>
Friend Class ClsTimeDelay
End Class
