''' <summary>
''' The please-wait box shown while media or a project load; the loaders change its text and
''' dispose of it when they are done.
''' </summary>
Public Class FormMsg

End Class
