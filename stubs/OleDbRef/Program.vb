' Build tool for the Jet OLE DB stand-in (stubs/OleDb), not part of the program. It copies the
' framework's reference System.Data.dll and turns every type of namespace System.Data.OleDb in the
' copy non-public (one visibility byte in each TypeDef row), so that the parts compile their OleDb
' names against the stand-in. Usage: OleDbRef <System.Data.dll> <copy>
Imports System.IO
Imports System.Reflection
Imports System.Reflection.Metadata
Imports System.Reflection.Metadata.Ecma335
Imports System.Reflection.PortableExecutable

Module Program
    Function Main(args As String()) As Integer
        Dim bytes As Byte() = File.ReadAllBytes(args(0))
        Using pe As New PEReader(New MemoryStream(bytes), PEStreamOptions.PrefetchEntireImage)
            Dim md As MetadataReader = pe.GetMetadataReader()
            Dim table As Integer = pe.PEHeaders.MetadataStartOffset + md.GetTableMetadataOffset(TableIndex.TypeDef)
            Dim rowSize As Integer = md.GetTableRowSize(TableIndex.TypeDef)
            For Each handle As TypeDefinitionHandle In md.TypeDefinitions
                If md.GetString(md.GetTypeDefinition(handle).Namespace) = "System.Data.OleDb" Then
                    ' The row starts with its 4-byte Flags; the visibility bits are in the low byte.
                    Dim offset As Integer = table + (MetadataTokens.GetRowNumber(handle) - 1) * rowSize
                    bytes(offset) = bytes(offset) And Not CByte(TypeAttributes.VisibilityMask)
                End If
            Next
        End Using
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(args(1))))
        File.WriteAllBytes(args(1), bytes)
        Return 0
    End Function
End Module
