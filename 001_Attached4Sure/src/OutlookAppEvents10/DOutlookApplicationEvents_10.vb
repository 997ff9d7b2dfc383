' Declares an IDispatch-only COM event interface, so a sink receives its one event, ItemSend,
' through its dispatch ID.
Namespace OutlookAppEvents10

	<System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch), _
	 System.Runtime.InteropServices.GuidAttribute("0006300E-0000-0000-C000-000000000046")> _
	Public Interface DOutlookApplicationEvents_10

		''' <summary>
		''' Cancel is ByRef, so a value the handler assigns goes back to the caller that raised the
		''' event.
		''' </summary>
		<System.Runtime.InteropServices.DispIdAttribute(61442)> _
		Sub ItemSend(ByVal Item As Object, ByRef Cancel As Boolean)
	End Interface
End Namespace
