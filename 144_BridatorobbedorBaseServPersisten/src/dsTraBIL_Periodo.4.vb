Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Periodo
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' All properties follow one pattern. The getter passes the current cell value and the
        ''' column name to a typed helper. The setter passes the current cell value, the new value
        ''' and the column name to SetField. The names come from the table's column objects, not
        ''' from literals, so renaming a column in the table needs no change here.
        ''' </summary>
        Public Property DichConfCod() As String
            Get
                ' The DataRow indexer returns DBNull.Value for an empty cell. What the property
                ' then returns is decided by GetFieldString, not by this getter.
                Return GetFieldString(Me(Me.dtBIL_001.DichConfCodColumn), Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The cell is read before the write and handed to SetField together with the new
                ' value, so SetField sees both the old and the new content of the column.
                Me.SetField(Me(Me.dtBIL_001.DichConfCodColumn), Value, Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Set
        End Property
        Public Property DichConfNPag() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DichConfNPagColumn), Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DichConfNPagColumn), Value, Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesVA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesVAColumn), Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesVAColumn), Value, Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesAA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesAAColumn), Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesAAColumn), Value, Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesAI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesAIColumn), Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesAIColumn), Value, Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesXX() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesXXColumn), Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesXXColumn), Value, Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Set
        End Property
        Public Property DenGruppoSoc() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DenGruppoSocColumn), Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DenGruppoSocColumn), Value, Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The FillerNN properties are read and written like any other column. Nothing in this
        ''' class gives them a meaning, a default or a check.
        ''' </summary>
        Public Property Filler15() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler15Column), Me.dtBIL_001.Filler15Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler15Column), Value, Me.dtBIL_001.Filler15Column.ColumnName)
            End Set
        End Property
        Public Property Filler16() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler16Column), Me.dtBIL_001.Filler16Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler16Column), Value, Me.dtBIL_001.Filler16Column.ColumnName)
            End Set
        End Property
        Public Property Filler17() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler17Column), Me.dtBIL_001.Filler17Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler17Column), Value, Me.dtBIL_001.Filler17Column.ColumnName)
            End Set
        End Property
        Public Property Filler18() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler18Column), Me.dtBIL_001.Filler18Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler18Column), Value, Me.dtBIL_001.Filler18Column.ColumnName)
            End Set
        End Property
        Public Property Filler19() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler19Column), Me.dtBIL_001.Filler19Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler19Column), Value, Me.dtBIL_001.Filler19Column.ColumnName)
            End Set
        End Property
        Public Property Filler20() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler20Column), Me.dtBIL_001.Filler20Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler20Column), Value, Me.dtBIL_001.Filler20Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Filler21 is the only numeric field of this row. It reads through GetFieldShort and
        ''' passes a Short to SetField. If bridator column type changes, the property type, the getter
        ''' helper and the setter argument must change together.
        ''' </summary>
        Public Property Filler21() As Short
            Get
                Return GetFieldShort(Me(Me.dtBIL_001.Filler21Column), Me.dtBIL_001.Filler21Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.Filler21Column), Value, Me.dtBIL_001.Filler21Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The exclusion flags are plain strings, not Booleans. No allowed value set or conversion
        ''' is enforced here, so readers and writers must agree on the encoding.
        ''' </summary>
        Public Property Escludi_NI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_NIColumn), Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_NIColumn), Value, Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_VA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_VAColumn), Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_VAColumn), Value, Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_VP() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_VPColumn), Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_VPColumn), Value, Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_AA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_AAColumn), Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_AAColumn), Value, Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_AI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_AIColumn), Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_AIColumn), Value, Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The approval date is held as a String, not a Date. This accessor does no parsing or
        ''' format check, so an invalid or empty date is stored as given.
        ''' </summary>
        Public Property DataApproBil() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DataApproBilColumn), Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DataApproBilColumn), Value, Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Set
        End Property
        Public Property Qualifica() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.QualificaColumn), Me.dtBIL_001.QualificaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.QualificaColumn), Value, Me.dtBIL_001.QualificaColumn.ColumnName)
            End Set
        End Property
        Public Property Filler22() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler22Column), Me.dtBIL_001.Filler22Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler22Column), Value, Me.dtBIL_001.Filler22Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The currency code is an unchecked String as well. Bridator length and allowed values are not
        ''' validated in this row.
        ''' </summary>
        Public Property CodiceValuta() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodiceValutaColumn), Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodiceValutaColumn), Value, Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Liquidator data is laid out as numbered groups of columns in the same row, one group per
        ''' digit. The number of liquidators a record can hold is therefore fixed by the column set,
        ''' and each group must be filled through bridator own properties.
        ''' </summary>
        Public Property CognColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui1Column), Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui1Column), Value, Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui1Column), Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui1Column), Value, Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), Value, Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui2Column), Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui2Column), Value, Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui2Column), Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui2Column), Value, Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), Value, Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui3Column), Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui3Column), Value, Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui3Column), Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui3Column), Value, Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), Value, Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui4Column), Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui4Column), Value, Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui4Column), Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui4Column), Value, Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), Value, Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui5Column), Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui5Column), Value, Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Set
        End Property
    End Class

End Class
