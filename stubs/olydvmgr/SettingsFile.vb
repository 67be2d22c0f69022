' Stand-in for the Minoza recorder SDK (olydvmgr): the key=value files that hold what a recorder
' keeps (device.ini in the recorder's folder, <recording>.info beside each recording), and the
' base of the settings objects handed out by QueryODIInterface.

Namespace olydvmgr

    ''' <summary>
    ''' Lines "key=value"; empty lines and lines starting with # are skipped. Keys ignore case.
    ''' Dates are written as yyyy-MM-dd HH:mm:ss. With no path, nothing is read or written.
    ''' </summary>
    Friend Class KeyValueFile

        Private ReadOnly filePath As String
        Private ReadOnly values As New SortedDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal path As String)
            filePath = path
            If filePath Is Nothing OrElse Not File.Exists(filePath) Then Return
            For Each line As String In File.ReadAllLines(filePath)
                Dim at As Integer = line.IndexOf("="c)
                If at > 0 AndAlso Not line.TrimStart().StartsWith("#") Then
                    values(line.Substring(0, at).Trim()) = line.Substring(at + 1).Trim()
                End If
            Next
        End Sub

        Public Function Contains(ByVal key As String) As Boolean
            Return values.ContainsKey(key)
        End Function

        Public Function GetValue(Of T)(ByVal key As String, ByVal defaultValue As T) As T
            Dim text As String = Nothing
            If values.TryGetValue(key, text) Then
                Return CType(FromText(text, GetType(T)), T)
            End If
            Return defaultValue
        End Function

        Public Function GetValue(ByVal key As String, ByVal valueType As Type) As Object
            Return FromText(values(key), valueType)
        End Function

        Public Sub SetValue(ByVal key As String, ByVal value As Object)
            values(key) = ToText(value)
        End Sub

        Public Sub RemoveKeys(ByVal match As Func(Of String, Boolean))
            For Each key As String In values.Keys.Where(match).ToList()
                values.Remove(key)
            Next
        End Sub

        Public Sub Save()
            If filePath Is Nothing Then Return
            File.WriteAllLines(filePath, values.Select(Function(pair) pair.Key & "=" & pair.Value).ToArray())
        End Sub

        Public Shared Function ToText(ByVal value As Object) As String
            If TypeOf value Is Date Then
                Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            End If
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function

        Public Shared Function FromText(ByVal text As String, ByVal valueType As Type) As Object
            Return Convert.ChangeType(text, valueType, CultureInfo.InvariantCulture)
        End Function

    End Class

    ''' <summary>
    ''' A settings object keeps its public read/write properties and its indexed items in the
    ''' recorder's device.ini as "ClassName.Member" and "ClassName.Member.Index". It reads them
    ''' when handed out, writes them on Flush, and Reset puts back the device defaults (the
    ''' property initialisers and the defaults given to GetItem).
    ''' </summary>
    Friend MustInherit Class SettingsBase

        Private owner As RecorderDevice
        Private ReadOnly items As New Dictionary(Of String, String)

        Protected ReadOnly Property Recorder As RecorderDevice
            Get
                Return owner
            End Get
        End Property

        Private ReadOnly Property Section As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        Friend Sub Attach(ByVal device As RecorderDevice)
            owner = device
            For Each stored As PropertyInfo In StoredProperties()
                Dim key As String = Section & "." & stored.Name
                If device.Settings.Contains(key) Then
                    stored.SetValue(Me, device.Settings.GetValue(key, stored.PropertyType), Nothing)
                End If
            Next
        End Sub

        Friend Sub LoadDefaults()
            Dim fresh As Object = Activator.CreateInstance(Me.GetType())
            For Each stored As PropertyInfo In StoredProperties()
                stored.SetValue(Me, stored.GetValue(fresh, Nothing), Nothing)
            Next
            items.Clear()
        End Sub

        Private Function StoredProperties() As PropertyInfo()
            Return Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(
                Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0).ToArray()
        End Function

        Protected Function GetItem(Of T)(ByVal name As String, ByVal index As Object, ByVal defaultValue As T) As T
            Dim key As String = Section & "." & name & "." & Convert.ToString(index, CultureInfo.InvariantCulture)
            Dim text As String = Nothing
            If items.TryGetValue(key, text) Then
                Return CType(KeyValueFile.FromText(text, GetType(T)), T)
            End If
            Return owner.Settings.GetValue(key, defaultValue)
        End Function

        Protected Sub SetItem(ByVal name As String, ByVal index As Object, ByVal value As Object)
            items(Section & "." & name & "." & Convert.ToString(index, CultureInfo.InvariantCulture)) = KeyValueFile.ToText(value)
        End Sub

        Protected Sub Save()
            Dim store As KeyValueFile = owner.Settings
            For Each stored As PropertyInfo In StoredProperties()
                store.SetValue(Section & "." & stored.Name, stored.GetValue(Me, Nothing))
            Next
            For Each item As KeyValuePair(Of String, String) In items
                store.SetValue(item.Key, item.Value)
            Next
            items.Clear()
            store.Save()
        End Sub

        Protected Sub RestoreDefaults()
            LoadDefaults()
            owner.Settings.RemoveKeys(Function(key) key.StartsWith(Section & ".", StringComparison.OrdinalIgnoreCase))
            owner.Settings.Save()
        End Sub

    End Class

End Namespace
