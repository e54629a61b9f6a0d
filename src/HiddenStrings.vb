' The hidden-string providers. The project's files read their texts by number from an encoded
' resource that is not in this repository; each provider here answers an opaque token for the
' number ("#317404") and decodes nothing.

Namespace Global.HiddenText
    ''' <summary>
    ''' Every provider below calls Of_, so each returns the same text for the same number, whichever
    ''' provider or method name a caller uses.
    ''' </summary>
    Friend Module Token
        Friend Function Of_(id As Integer) As String
            ' The token is "#" followed by the number's digits, e.g. 21094 gives "#21094", so two
            ' different numbers never give the same token.
            Return "#" & id.ToString()
        End Function
    End Module
End Namespace

Namespace Global.ResourceLoader
    Friend NotInheritable Class StringResources
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        Friend Shared Function MNqA3mNKj59(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        ''' <summary>
        ''' Initialize does nothing, so it may be called any number of times, in any order, or not
        ''' at all, without changing what GetString returns.
        ''' </summary>
        Friend Shared Sub Initialize()
        End Sub
    End Class
End Namespace

Namespace Global
    ''' <summary>
    ''' The nested StringTable, Messages and StringResources classes share names with top-level
    ''' classes in Global; a caller's qualification decides which one it binds to, though all of
    ''' them return the same token.
    ''' </summary>
    Friend NotInheritable Class ResourceStrings
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        Friend NotInheritable Class StringTable
            Friend Shared Function GetString(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function

            Friend Shared Function MNqA3mNKj59(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function

            Friend Shared Sub Initialize()
            End Sub
        End Class

        Friend NotInheritable Class Messages
            Friend Shared Function GetString(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function

            Friend Shared Function nhor3BWZG7d(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function
        End Class
    End Class

    Friend NotInheritable Class StringLookup
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        Friend Shared Function S0spXgFNZGA(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class

    Friend NotInheritable Class StringTable
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        Friend Shared Function S0spXgFNZGA(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        ''' <summary>A hidden switch by number; none is set here.</summary>
        Friend Shared Function CheckFlag(id As Integer) As Boolean
            ' Whatever the number, the result is False, so any If on it takes its False branch.
            Return False
        End Function
    End Class

    Friend NotInheritable Class StringResources
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function

        Friend NotInheritable Class StringLookup
            Friend Shared Function GetString(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function

            Friend Shared Function T6heubNnbQ4(id As Integer) As String
                Return HiddenText.Token.Of_(id)
            End Function
        End Class
    End Class

    Friend NotInheritable Class Messages
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class

    Friend NotInheritable Class StringResolver
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class

    Friend NotInheritable Class Strings2
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class
End Namespace

Namespace Global.Resources
    ''' <summary>
    ''' Resources.Strings2 and Global.Strings2 are distinct classes that give the same result.
    ''' </summary>
    Friend NotInheritable Class Strings2
        Friend Shared Function GetString(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class

    Friend NotInheritable Class Initializer
        Friend Shared Function lcgAEqy1utG(id As Integer) As String
            Return HiddenText.Token.Of_(id)
        End Function
    End Class
End Namespace
