' Reads a list of NaiyoItem entries from XML files in the application's startup folder and finds
' an entry by its design code. Load always reads the default file, then may append entries from
' the custom file. Because of that order, GetLayoutItem sees default entries before custom ones.
Imports System.Windows.Forms

Namespace HagakiDesign
<Serializable()> _
Public Class NaiyoList
    Inherits List(Of NaiyoItem)

    Private Shared ReadOnly XMLPATH_DEFAULT As String = IO.Path.Combine(Application.StartupPath, "HagakiDesign\DefaultNaiyoList.xml")
    Private Shared ReadOnly XMLPATH_CUSTOM As String = IO.Path.Combine(Application.StartupPath, "HagakiDesign\CustomNaiyoList.xml")

    ''' <summary>
    ''' Entries are appended without clearing the list, so calling Load twice adds every entry
    ''' again. A missing default file makes the FileStream constructor throw.
    ''' </summary>
    Public Sub Load(ByVal isCustom As Boolean)
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(NaiyoList))

        Using fs As New IO.FileStream(XMLPATH_DEFAULT, IO.FileMode.Open, IO.FileAccess.Read)
            Dim list As NaiyoList = CType(serializer.Deserialize(fs), NaiyoList)
            AddRange(list.ToArray)
            fs.Close()
        End Using

        ' The custom file is optional: when it is absent, or isCustom is False, only default
        ' entries are loaded.
        If isCustom AndAlso IO.File.Exists(XMLPATH_CUSTOM) Then
            Using fs As New IO.FileStream(XMLPATH_CUSTOM, IO.FileMode.Open, IO.FileAccess.Read)
                Dim list As NaiyoList = CType(serializer.Deserialize(fs), NaiyoList)
                AddRange(list.ToArray)
                fs.Close()
            End Using
        End If

    End Sub
    ''' <summary>
    ''' A linear scan returns the first match, so a default item beats a custom item with the same
    ''' DesignCd. It returns Nothing when no item matches.
    ''' </summary>
    Public Function GetLayoutItem(ByVal iDesignCd As Integer) As NaiyoItem

        For Each n As NaiyoItem In Me
            If n.DesignCd = iDesignCd Then
                Return n
            End If
        Next

        Return Nothing

    End Function

End Class
End Namespace
