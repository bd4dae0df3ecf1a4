Module modMain

    ' Files are built as gAppPath & "name", so the program's folder ends in the directory separator.
    Public gAppPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar

    Public Const OLDMODE As Boolean = False

End Module
