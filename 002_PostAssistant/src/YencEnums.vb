Option Strict On
Option Explicit On

#Region " Imports "
Imports System
Imports Xceed.Compression
Imports Xceed.FileSystem
#End Region

#Region " Enums "
''' <summary>
''' Values are fixed explicitly and skip 2, so stored or compared numbers must match these
''' exactly.
''' </summary>
Public Enum EventOperation
    Encode = 0
    Decode = 1
    CRC32 = 3
End Enum

Public Enum BufferSize
    Small = 1024
    ''' <summary>
    ''' 1048576 is 1024 * 1024, making Large exactly 1024 times Small.
    ''' </summary>
    Large = 1048576
End Enum
#End Region
