' Stores named values of any type in a string-keyed dictionary and gives the dictionary its own
' XML layout, so XmlSerializer can write and read it inside larger objects. WriteXml emits one
' Item element per entry, each with a Key and a Value child, and ReadXml walks that same layout
' back, so the two must change together. Device descriptions get a dedicated serializer on both
' sides, and every other value goes through a serializer for Object. The typed getters turn a
' missing key or a failed conversion into a fixed default.
Option Explicit On

Imports System.Xml
Imports System.Xml.Serialization

<Serializable()>
<System.Xml.Serialization.XmlRoot("CDictObject")>
Public Class CDictObject
    Inherits Dictionary(Of String, Object)
    Implements IXmlSerializable

    Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the wrapper element, then Item/Key/Value groups until the wrapper's end tag, adding
    ''' each pair to this dictionary. Any exception, including Add rejecting a duplicate key, ends
    ''' the read quietly and keeps the entries added before it.
    ''' </summary>
    Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        Dim ser_key As XmlSerializer
        Dim ser_value As XmlSerializer
        Dim strKey As String
        Dim wasEmpty As Boolean


        Try
            ser_key = New XmlSerializer(GetType(String))

            ' Empty object?
            wasEmpty = reader.IsEmptyElement

            ' Read in <Dictionary>
            reader.Read()

            ' Is object empty?
            If wasEmpty Then
                ' A self-closing wrapper has no end tag, so returning after the single Read leaves
                ' the reader in step.
                Exit Sub
            End If

            ' Each pass consumes one whole Item, and MoveToContent at its end skips whitespace so
            ' this test sees either the next Item or the wrapper's end tag.
            Do While reader.NodeType <> XmlNodeType.EndElement
                ' Read in <item>
                reader.ReadStartElement("Item")

                ' Read in <key>
                reader.ReadStartElement("Key")

                strKey = CType(ser_key.Deserialize(reader), String)
                reader.ReadEndElement()

                ' Read in <Value>
                reader.ReadStartElement("Value")

                ' The name of the element inside Value picks the serializer, so it must match the
                ' element name the device serializer in WriteXml produces.
                Select Case reader.Name
                    Case "TDeviceDescription"
                        ser_value = New XmlSerializer(GetType(CCommon.TDeviceDescription))
                        Dim oResult As Object
                        oResult = ser_value.Deserialize(reader)
                        Dim oDeviceDescription As CCommon.TDeviceDescription
                        ' A Nothing result is replaced by a newly constructed description, so the
                        ' key always maps to an instance.
                        If oResult Is Nothing Then
                            oDeviceDescription = New CCommon.TDeviceDescription
                        Else
                            oDeviceDescription = CType(oResult, CCommon.TDeviceDescription)
                        End If
                        Me.Add(strKey, oDeviceDescription)
                    Case Else
                        ser_value = New XmlSerializer(GetType(Object))
                        Dim oValue As Object = ser_value.Deserialize(reader)
                        Me.Add(strKey, oValue)

                End Select


                reader.ReadEndElement()   ' Read in </value>
                reader.ReadEndElement()   ' Read in </item>
                reader.MoveToContent()    ' Moves XmlReader to next item
            Loop

            ' End-tag Dictionary
            reader.ReadEndElement()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes only the entries and no wrapper element; the calling serializer writes the outer
    ''' element, which ReadXml then consumes.
    ''' </summary>
    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml

        Dim ser_key As XmlSerializer
        Dim ser_value As XmlSerializer

        Try
            ser_key = New XmlSerializer(GetType(String))
            For Each strKey As String In Me.Keys
                ' Opening tag for each object
                writer.WriteStartElement("Item")

                ' Write out key
                writer.WriteStartElement("Key")
                ser_key.Serialize(writer, strKey)
                writer.WriteEndElement()

                ' Write out value
                writer.WriteStartElement("Value")

                Dim oValue As Object = Me.Item(strKey)


                ' A serializer built for Object can only emit types it knows in advance, so device
                ' descriptions need their own.
                If TypeOf oValue Is CCommon.TDeviceDescription Then
                    ser_value = New XmlSerializer(GetType(CCommon.TDeviceDescription))
                    ser_value.Serialize(writer, CType(oValue, CCommon.TDeviceDescription))
                Else
                    ser_value = New XmlSerializer(GetType(Object))
                    ser_value.Serialize(writer, oValue)
                End If

                ' Closing tag for each object
                ' End value
                writer.WriteEndElement()

                ' End Item
                writer.WriteEndElement()

            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Builds one "key: value" line per entry from each value's string form, each line ending in a
    ''' newline; for example, A=1 gives "A: 1". An empty dictionary gives an empty string.
    ''' </summary>
    Public Function GetKeyValuesAsList() As String
        Dim strResult As String = ""

        For Each strKey As String In Me.Keys
            strResult = String.Format("{0}{1}: {2}{3}", strResult, strKey, Me.Item(strKey), vbNewLine)
        Next
        Return strResult
    End Function


    ''' <summary>
    ''' WriteValue
    ''' </summary>
    Public Sub SetValue(ByVal i_strKey As String, ByVal i_oValue As Object)
        Try
            Me(i_strKey) = i_oValue
        Catch ex As Exception
            'nix tun
        End Try
    End Sub


    ''' <summary>
    ''' ReadValue
    ''' </summary>
    Public Function Value(ByVal i_strKey As String) As Object
        Try
            Return Me.Item(i_strKey)
        Catch ex As Exception
            'nix tun
            Return Nothing
        End Try
    End Function


    Public Function ValueDbl(ByVal i_strKey As String) As Double
        Try
            ' Uses Visual Basic conversion, so a numeric string also converts; a missing key or an
            ' unconvertible value gives 0, the same as a stored 0.
            Return CType(Me.Item(i_strKey), Double)
        Catch ex As Exception
            Return 0
        End Try
    End Function


    Public Function ValueInt(ByVal i_strKey As String) As Integer
        Try
            ' Visual Basic conversion rounds to even, so a stored 2.5 gives 2 and 3.5 gives 4; a
            ' missing key or a failed conversion gives 0.
            Return CType(Me.Item(i_strKey), Integer)
        Catch ex As Exception
            Return 0
        End Try
    End Function


    Public Function ValueStr(ByVal i_strKey As String) As String
        Try
            Return CType(Me.Item(i_strKey), String)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    Public Function ValueBool(ByVal i_strKey As String) As Boolean
        Try
            Return CType(Me.Item(i_strKey), Boolean)
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
