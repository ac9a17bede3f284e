' Stand-in for Chilkat's licence check (UnlockComponent). It stays in force: the components answer
' that they are not unlocked, unless a test has set Unlocked through its own call.
Namespace Chilkat
    Friend Module Licence
        Friend Unlocked As Boolean

        Friend Const NotUnlockedText As String = "UnlockComponent: the component is not unlocked; this copy has no valid unlock code."

        ''' <summary>Returns whether the component may run, and the error text to keep when not.</summary>
        Friend Function Check(ByRef lastErrorText As String) As Boolean
            If Not Unlocked Then lastErrorText = NotUnlockedText
            Return Unlocked
        End Function
    End Module
End Namespace
