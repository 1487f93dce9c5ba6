' Stand-in for Visual Basic's GetObject: Mono's GetObject(, "ProgId") cannot attach to a running
' program and throws. With no path given, this one creates the class whose ProgId fits instead
' (CreateObject). Compiled into the program only where the OS is not Windows.
Public Module ObjectInteraction

    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If String.IsNullOrEmpty(PathName) Then Return CreateObject([Class])
        Return Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
    End Function

End Module
