' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not to
' be had here. It holds only the member that the program calls.
Namespace Microsoft.VisualBasic.Compatibility
    Public Module VB6
        ''' <summary>
        ''' Returns a copy of the array, with the same bounds and values.
        ''' </summary>
        Public Function CopyArray(ByVal SourceArray As Array) As Array
            Return DirectCast(SourceArray.Clone(), Array)
        End Function
    End Module
End Namespace
