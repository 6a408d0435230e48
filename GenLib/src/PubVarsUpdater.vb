''' <summary>
''' Holds the numeric positions of the product name, version, update path, file size, notes and file
''' name fields, plus the array length.
''' </summary>
Public Module PubVarsUpdater

    Public PRODUCT_NAME As Integer = 0
    Public PRODUCT_VERSION As Integer = 1
    Public UPDATE_PATH As Integer = 2
    Public UPDATE_FILESIZE As Integer = 3
    Public UPDATE_NOTES As Integer = 4
    Public UPDATE_FILENAME As Integer = 5
    Public ARRAY_LENGTH As Integer = 6


End Module
