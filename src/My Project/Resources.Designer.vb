'------------------------------------------------------------------------------
' The strongly typed access to Resources.resx: the three sounds are short silent WAV
' placeholders in ..\Resources, standing in for the missing art.
'------------------------------------------------------------------------------

Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Poker_Slot.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CardSound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardSound")
            End Get
        End Property

        Friend ReadOnly Property CoinSound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CoinSound")
            End Get
        End Property

        Friend ReadOnly Property ShuffleSound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ShuffleSound")
            End Get
        End Property
    End Module
End Namespace
