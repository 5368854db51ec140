''' <summary>
''' Result codes for a document conversion: success, or which step failed.
''' </summary>
Public Enum DocConverterResult As Integer
    OK = 0
    OfficeComponentNotFound = 1
    FormatIncorrect = 2
    DestinationFileNotCreate = 3
    GenericError = 4
End Enum
