Namespace My.Resources

    ''' <summary>
    ''' The program's resources.
    ''' </summary>
    <HideModuleName()> _
    Friend Module Resources

        ''' <summary>
        ''' The program's icon.
        ''' </summary>
        Friend ReadOnly Property core() As Icon
            Get
                Throw New NotImplementedException() ' TODO(issue 5)
            End Get
        End Property
    End Module
End Namespace
