' Stand-in for Xceed Compression (no registry serves it): the compression methods a zip archive can use.
Namespace Xceed.Compression

    Public Enum CompressionMethod
        Deflated = 8
    End Enum

End Namespace
