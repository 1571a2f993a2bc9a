Module modFileAccess

    ''' <summary>
    ''' A double quote, for attribute values in the HTML pages that are written.
    ''' </summary>
    Friend Const DQ As String = """"

End Module
