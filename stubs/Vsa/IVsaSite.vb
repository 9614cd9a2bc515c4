' Stand-in for the site interface of the script engine library (Microsoft.Vsa, not to be had):
' the host's side that part 072's _Startup asks for its event sources and global objects.
' Only the two members that _Startup calls.
Namespace Microsoft.Vsa

    Public Interface IVsaSite

        ''' <summary>The event source object that the host gives for a source of an item, or Nothing if it gives none.</summary>
        Function GetEventSourceInstance(ByVal itemName As String, ByVal eventSourceName As String) As Object

        ''' <summary>The host's global object of that name (such as DTE).</summary>
        Function GetGlobalInstance(ByVal name As String) As Object

    End Interface

End Namespace
