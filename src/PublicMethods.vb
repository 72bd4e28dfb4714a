' Helpers for forms: reading and rewriting appSettings in the executing assembly's .config file,
' Boolean and Integer conversion that tolerates DBNull and empty text, and mapping a group of
' radio buttons to a value through their Tag. SetApplicationConfigDetails loads through
' loadConfigDocument and saves back to the same path from getConfigFilePath. SetRadioButtonValue
' and GetRadioButtonValue are inverses over one container's direct children.
Imports System.Xml
Imports System.Reflection

Public Class PublicMethods

    Public Function GetApplicationConfigDetails(ByVal Key As String)
        ' AppSettings gives Nothing for an absent key, so ToString then throws
        ' NullReferenceException. The result is typed Object.
        Return System.Configuration.ConfigurationSettings.AppSettings(Key).ToString
    End Function

    ''' <summary>
    ''' Expects each appSettings add element to carry the key as its first attribute and the value
    ''' as its second; comments and other nodes are passed over. Every match is overwritten and no
    ''' entry is ever added. True is returned even when nothing matched; any exception returns False
    ''' before the file is saved.
    ''' </summary>
    Public Function SetApplicationConfigDetails(ByVal Key As String, ByVal Value As String) As Boolean
        Try
            Dim xDoc As XmlDocument = loadConfigDocument()
            For Each node As XmlNode In xDoc.DocumentElement
                If (node.Name = "appSettings") Then
                    For Each n As XmlNode In node.SelectNodes("add")
                        If n.Attributes(0).Value = Key Then
                            n.Attributes(1).Value = Value
                        End If
                    Next
                End If
            Next
            ' Saved even when no key matched, so the file is rewritten on every call that doesn't
            ' throw.
            xDoc.Save(getConfigFilePath)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function loadConfigDocument() As XmlDocument
        Dim xDoc As XmlDocument = Nothing
        Try
            xDoc = New XmlDocument
            xDoc.XmlResolver = Nothing
            xDoc.Load(getConfigFilePath())
            Return xDoc
        Catch ex As System.IO.FileNotFoundException
            ' Only a missing file is rewrapped; any other load error propagates unchanged, and
            ' SetApplicationConfigDetails turns both into False.
            Throw New Exception("No configuration file found.", ex)
        End Try
    End Function
    Private Function getConfigFilePath() As String
        ' For example, C:\App\Tool.exe gives C:\App\Tool.exe.config.
        Return Assembly.GetExecutingAssembly().Location + ".config"
    End Function

    Public Function GetBool(ByVal value As Object) As Boolean
        Dim RetVal As Boolean = Nothing
        ' Or does not short-circuit, so value.ToString runs even for DBNull and a Nothing argument
        ' throws. DBNull or empty text gives False, and text other than True or False makes
        ' Convert.ToBoolean throw.
        If value Is DBNull.Value Or value.ToString = String.Empty Then
        Else
            RetVal = Convert.ToBoolean(value)
        End If
        Return RetVal
    End Function
    Public Function GetInteger(ByVal value As Object) As Integer
        Dim RetVal As Integer = 0
        ' Follows the same pattern as GetBool: DBNull or empty text gives 0, "42" gives 42, and
        ' non-numeric text throws FormatException.
        If value Is DBNull.Value Or value.ToString = String.Empty Then
        Else
            RetVal = System.Convert.ToInt32(value)
        End If
        Return RetVal
    End Function

    Public Sub SetRadioButtonValue(ByVal ParentControl As Control, ByVal value As Object)
        Dim rbIt As RadioButton
        For Each ctrl As Control In ParentControl.Controls
            ' Type names are compared exactly, so controls derived from RadioButton are skipped. A
            ' value that matches no Tag leaves the current selection unchanged.
            If ctrl.GetType.ToString = GetType(RadioButton).ToString Then
                rbIt = ctrl
                If rbIt.Tag Is Nothing = False Then
                    If rbIt.Tag.ToString = value.ToString Then
                        rbIt.Checked = True
                    End If
                End If
            End If
        Next
    End Sub
    Public Function GetRadioButtonValue(ByVal ParentControl As Control)
        Dim Value As Object
        For Each ctrl As Control In ParentControl.Controls
            If ctrl.GetType.ToString = GetType(RadioButton).ToString Then
                ' Value stays Nothing when no button is checked; if several are checked, the last
                ' one in Controls order wins.
                If CType(ctrl, RadioButton).Checked Then Value = CType(ctrl, RadioButton).Tag
            End If
        Next
        Return Value
    End Function

End Class
