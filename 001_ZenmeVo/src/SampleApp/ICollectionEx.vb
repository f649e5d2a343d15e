' Declares a contract for a keyed collection that supports adding, removing by index and clearing.
Option Strict Off
Option Explicit On
Imports System.runtime.InteropServices
Namespace SampleApp
Public Interface ICollectionEx
	''' <summary>
	''' The Key, Before and After arguments are optional Object values that default to Nothing.
	''' </summary>
	Sub Add(ByRef newObj As Object, Optional ByRef Key As Object = Nothing, Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing)
	Sub Remove(ByRef Index As Object)
	Sub Clear()
End Interface
End Namespace
