Friend Class Class_Payroll
    ' Keeps two data values for any key.
    Friend Class PairDictionary(Of KeyType, DataType1, DataType2)
        ' Stores the data.
        Private m_Dictionary As Dictionary(Of KeyType, DataPair)

        Private Structure DataPair
            Friend Data1 As DataType1
            Friend Data2 As DataType2

            Friend Sub New(ByVal data_value1 As DataType1, ByVal data_value2 As DataType2)
                Data1 = data_value1
                Data2 = data_value2
            End Sub
        End Structure

        Friend Sub New()
            m_Dictionary = New Dictionary(Of KeyType, DataPair)
        End Sub

        Friend ReadOnly Property Count() As Integer
            Get
                Return m_Dictionary.Count
            End Get
        End Property

        ' Add a key and data value.
        Friend Sub Add(ByVal key As KeyType, ByVal data_value1 As DataType1, _
            ByVal data_value2 As DataType2)
            ' Throws ArgumentException if the key already exists; use SetItem to overwrite.
            m_Dictionary.Add(key, New DataPair(data_value1, data_value2))
        End Sub

        ' Clear all entries.
        Friend Sub Clear()
            m_Dictionary.Clear()
        End Sub

        ' Check whether the key is present.
        Friend Function ContainsKey(ByVal key As KeyType) As Boolean
            Return m_Dictionary.ContainsKey(key)
        End Function

        ' Return the values currently corresponding to the key.
        Friend Sub GetItem(ByVal key As KeyType, ByRef data_value1 As DataType1, _
            ByRef data_value2 As DataType2)
            ' Throws KeyNotFoundException when the key is absent, so call ContainsKey first if
            ' that can happen.
            Dim item As DataPair = m_Dictionary(key)
            data_value1 = item.Data1
            data_value2 = item.Data2
        End Sub

        ' Change the values currently corresponding to the key.
        Friend Sub SetItem(ByVal key As KeyType, ByVal data_value1 As DataType1, _
            ByVal data_value2 As DataType2)
            ' Adds the key if it is absent instead of failing. DataPair is a structure, so a new
            ' pair replaces the stored copy.
            m_Dictionary(key) = New DataPair(data_value1, data_value2)
        End Sub

        ' Enumerate the keys.
        Friend ReadOnly Property Keys() As ICollection
            Get
                ' This is a live view of the keys, and adding or removing entries while
                ' enumerating it throws InvalidOperationException.
                Return m_Dictionary.Keys
            End Get
        End Property

        ' Delete this key and its values.
        Friend Sub Remove(ByVal key As KeyType)
            ' A missing key is ignored.
            m_Dictionary.Remove(key)
        End Sub
    End Class
End Class
