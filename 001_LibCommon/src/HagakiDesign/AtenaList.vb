' Loads the list of AtenaItem layouts from XML files under the application's startup folder and
' finds entries by layout code. Load always reads the default file and, when asked, appends the
' custom file's entries after them.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Windows.Forms

Namespace HagakiDesign
    ''' <summary>
    ''' Atena項目リスト
    ''' </summary>
    <Serializable()> _
    Public Class AtenaList
        Inherits List(Of AtenaItem)

        Private Shared ReadOnly XMLPATH_DEFAULT As String = Path.Combine( _
            Application.StartupPath, _
            "HagakiDesign\DefaultAtenaList.xml")
        Private Shared ReadOnly XMLPATH_CUSTOM As String = Path.Combine( _
            Application.StartupPath, _
            "HagakiDesign\CustomAtenaList.xml")


        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub Load(ByVal isCustom As Boolean)
            ' Deserializing each file as a whole AtenaList gives a temporary list whose items are
            ' appended here. Nothing already in this list is cleared, so a second Load call adds
            ' every entry again.
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(AtenaList))

            'デフォルト用
            Using d_fs As New FileStream(XMLPATH_DEFAULT, FileMode.Open, FileAccess.Read)
                Dim dlist As AtenaList = CType(serializer.Deserialize(d_fs), AtenaList)
                MyBase.AddRange(dlist.ToArray)
                d_fs.Close()
            End Using

            ' The custom file is optional and skipped when absent, while a missing default file
            ' makes the FileStream constructor above throw.
            If isCustom AndAlso File.Exists(XMLPATH_CUSTOM) Then
                'カスタム用
                Using fs As New FileStream(XMLPATH_CUSTOM, FileMode.Open, FileAccess.Read)
                    Dim list As AtenaList = CType(serializer.Deserialize(fs), AtenaList)
                    MyBase.AddRange(list.ToArray)
                    fs.Close()
                End Using
            End If
        End Sub

        Public Function GetLayoutItem(ByVal iDesignCd As Integer) As AtenaItem
            ' Returns the first entry with this code, so a default entry wins over a custom one
            ' with the same DesignCd. Returns Nothing when no entry matches.
            For Each item As AtenaItem In Me
                If item.DesignCd = iDesignCd Then
                    Return item
                End If
            Next
            Return Nothing
        End Function

    End Class
End Namespace
