Imports System.IO
Imports System.Text

Namespace workIni

    ''' <summary>
    ''' Reads and writes an INI file the way the Windows profile functions do: every call reads the
    ''' file as it is on disk and every change writes it back at once. Section and key names match
    ''' without regard to case; a missing file, section or key gives the default. The file is UTF-8.
    ''' </summary>
    Public Class IniReader
        Private ReadOnly cesta As String

        Public Sub New(path As String)
            cesta = path
        End Sub

        Public Function ReadString(section As String, key As String, defaultValue As String) As String
            Dim řádky = Načti()
            Dim i = NajdiKlíč(řádky, section, key)
            If i < 0 Then Return defaultValue
            Return řádky(i).Substring(řádky(i).IndexOf("="c) + 1).Trim()
        End Function

        ''' <summary>Takes the leading whole number of the value, so "253.8" gives 253.</summary>
        Public Function ReadInteger(section As String, key As String, defaultValue As Integer) As Integer
            Dim číslo = RegularExpressions.Regex.Match(ReadString(section, key, ""), "^[-+]?\d+").Value
            Dim výsledek As Integer
            If Integer.TryParse(číslo, výsledek) Then Return výsledek
            Return defaultValue
        End Function

        Public Function ReadBoolean(section As String, key As String, defaultValue As Boolean) As Boolean
            Dim výsledek As Boolean
            If Boolean.TryParse(ReadString(section, key, ""), výsledek) Then Return výsledek
            Return defaultValue
        End Function

        ''' <summary>
        ''' Takes String, Integer, Boolean (written as True/False) and Double values. A new key goes to
        ''' the end of its section, a new section to the end of the file; a missing file is created.
        ''' </summary>
        Public Sub Write(section As String, key As String, value As Object)
            Dim řádky = Načti()
            Dim řádek = key & "=" & CStr(value)
            Dim i = NajdiKlíč(řádky, section, key)
            If i >= 0 Then
                řádky(i) = řádek
            Else
                Dim začátek = NajdiSekci(řádky, section)
                If začátek < 0 Then
                    řádky.Add("[" & section & "]")
                    řádky.Add(řádek)
                Else
                    ' After the section's last non-empty line.
                    Dim poslední = začátek
                    For j = začátek + 1 To KonecSekce(řádky, začátek) - 1
                        If řádky(j).Trim() <> "" Then poslední = j
                    Next
                    řádky.Insert(poslední + 1, řádek)
                End If
            End If
            Ulož(řádky)
        End Sub

        Public Sub DeleteSection(section As String)
            Dim řádky = Načti()
            Dim začátek = NajdiSekci(řádky, section)
            If začátek < 0 Then Exit Sub
            řádky.RemoveRange(začátek, KonecSekce(řádky, začátek) - začátek)
            Ulož(řádky)
        End Sub

        ''' <summary>The section names in file order.</summary>
        Public Function GetSectionNames() As List(Of String)
            Dim názvy As New List(Of String)
            For Each řádek In Načti()
                If JeSekce(řádek) Then názvy.Add(NázevSekce(řádek))
            Next
            Return názvy
        End Function

        Private Function Načti() As List(Of String)
            If Not File.Exists(cesta) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(cesta, Encoding.UTF8))
        End Function

        Private Sub Ulož(řádky As List(Of String))
            File.WriteAllLines(cesta, řádky, New UTF8Encoding(False))
        End Sub

        Private Shared Function JeSekce(řádek As String) As Boolean
            Return řádek.Trim().StartsWith("[") AndAlso řádek.Contains("]")
        End Function

        Private Shared Function NázevSekce(řádek As String) As String
            Dim t = řádek.Trim()
            Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
        End Function

        ''' <summary>Index of the section's header line, or -1.</summary>
        Private Shared Function NajdiSekci(řádky As List(Of String), section As String) As Integer
            For i = 0 To řádky.Count - 1
                If JeSekce(řádky(i)) AndAlso String.Equals(NázevSekce(řádky(i)), section, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Index of the line after the section: the next header or the end of the file.</summary>
        Private Shared Function KonecSekce(řádky As List(Of String), začátek As Integer) As Integer
            Dim i = začátek + 1
            While i < řádky.Count AndAlso Not JeSekce(řádky(i))
                i += 1
            End While
            Return i
        End Function

        ''' <summary>Index of the key's line in the section, or -1.</summary>
        Private Shared Function NajdiKlíč(řádky As List(Of String), section As String, key As String) As Integer
            Dim začátek = NajdiSekci(řádky, section)
            If začátek < 0 Then Return -1
            For i = začátek + 1 To KonecSekce(řádky, začátek) - 1
                Dim rovná = řádky(i).IndexOf("="c)
                If rovná > 0 AndAlso String.Equals(řádky(i).Substring(0, rovná).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function
    End Class

End Namespace
