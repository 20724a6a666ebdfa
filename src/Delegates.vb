''' <summary>
''' The delegates of Factory's events, with the signatures of their handlers.
''' </summary>
Public Delegate Sub CommandsChangedEventHandler()
Public Delegate Sub FramesExportedEventHandler(ByVal gif As String)
Public Delegate Sub GifExportedEventHandler(ByVal successful As Boolean)
Public Delegate Sub FlashingFinishedEventHandler()
Public Delegate Sub GetFinishedEventHandler(ByVal successful As Boolean)
