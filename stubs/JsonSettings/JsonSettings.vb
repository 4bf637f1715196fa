' Stand-in for nucs.JsonSettings: a settings base class stored as JSON with Newtonsoft.Json; not the real library.
Namespace nucs.JsonSettings

    ''' <summary>
    ''' Base class for settings kept in a JSON file. Only the public instance fields of the subclass
    ''' are stored; properties (FileName among them) and private fields are not.
    ''' </summary>
    Public MustInherit Class JsonSettings

        ''' <summary>
        ''' Path of the settings file. Subclasses set it in their constructor.
        ''' </summary>
        Public Overridable Property FileName As String

        ''' <summary>
        ''' Reads the JSON file at path into this instance's public fields. Fields absent from the
        ''' file keep their values; arrays and nested objects are replaced, ReadOnly fields are left alone.
        ''' </summary>
        Public Sub Load(path As String)
            JsonConvert.PopulateObject(File.ReadAllText(path), Me, MakeSettings())
        End Sub

        ''' <summary>
        ''' Writes the public fields to FileName as indented JSON, creating the folder if missing.
        ''' </summary>
        Public Sub Save()
            Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(FileName))
            Directory.CreateDirectory(folder)
            File.WriteAllText(FileName, JsonConvert.SerializeObject(Me, MakeSettings()))
        End Sub

        ''' <summary>
        ''' Creates a New T and loads its file when it exists. "&lt;DEFAULT&gt;" means the FileName
        ''' that the new instance set in its constructor; any other path becomes its FileName.
        ''' </summary>
        Public Shared Function Load(Of T As {JsonSettings, New})(path As String) As T
            Dim settings As New T
            If path = "<DEFAULT>" Then
                path = settings.FileName
            Else
                settings.FileName = path
            End If
            If Not String.IsNullOrEmpty(path) AndAlso File.Exists(path) Then
                settings.Load(path)
            End If
            Return settings
        End Function

        Private Shared Function MakeSettings() As JsonSerializerSettings
            Return New JsonSerializerSettings With {
                .Formatting = Formatting.Indented,
                .ObjectCreationHandling = ObjectCreationHandling.Replace,
                .ContractResolver = New FieldsResolver(),
                .Converters = {New InvariantTextConverter()}}
        End Function

        ''' <summary>
        ''' For JsonSettings subclasses, lists the public instance fields only; ReadOnly fields are
        ''' written but never set back.
        ''' </summary>
        Private Class FieldsResolver
            Inherits DefaultContractResolver

            Protected Overrides Function GetSerializableMembers(objectType As Type) As List(Of MemberInfo)
                If GetType(JsonSettings).IsAssignableFrom(objectType) Then
                    Return objectType.GetFields(BindingFlags.Public Or BindingFlags.Instance).Cast(Of MemberInfo)().ToList()
                End If
                Return MyBase.GetSerializableMembers(objectType)
            End Function

            Protected Overrides Function CreateProperty(member As MemberInfo, memberSerialization As MemberSerialization) As JsonProperty
                Dim prop As JsonProperty = MyBase.CreateProperty(member, memberSerialization)
                Dim field As FieldInfo = TryCast(member, FieldInfo)
                If field IsNot Nothing Then
                    prop.Readable = True
                    prop.Writable = Not field.IsInitOnly
                End If
                Return prop
            End Function
        End Class

        ''' <summary>
        ''' Writes Color and Font as their TypeConverter text in the invariant culture, so a file
        ''' saved under one culture ("8.25pt") reads back under another.
        ''' </summary>
        Private Class InvariantTextConverter
            Inherits JsonConverter

            Public Overrides Function CanConvert(objectType As Type) As Boolean
                Return objectType Is GetType(Drawing.Color) OrElse objectType Is GetType(Drawing.Font)
            End Function

            Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
                writer.WriteValue(CStr(Invariant(Function() TypeDescriptor.GetConverter(value.GetType()).ConvertToInvariantString(value))))
            End Sub

            Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
                If reader.TokenType = JsonToken.Null Then Return existingValue
                Dim text As String = CStr(reader.Value)
                Return Invariant(Function() TypeDescriptor.GetConverter(objectType).ConvertFromInvariantString(text))
            End Function

            ''' <summary>
            ''' Runs the conversion with the thread's culture set to invariant, since Mono's FontConverter
            ''' reads the current culture whatever culture it is given.
            ''' </summary>
            Private Shared Function Invariant(convert As Func(Of Object)) As Object
                Dim thread As Threading.Thread = Threading.Thread.CurrentThread
                Dim saved As Globalization.CultureInfo = thread.CurrentCulture
                thread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
                Try
                    Return convert()
                Finally
                    thread.CurrentCulture = saved
                End Try
            End Function
        End Class
    End Class
End Namespace
