Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property DichConfCod() As String
            Get
                ' The getter hands the current cell value and the column name to the base class,
                ' which returns it as a String. The setter reads that same cell before writing. On
                ' a row whose state is Deleted, both getter and setter therefore throw, since the
                ' DataRow indexer refuses the current version of a deleted row.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DichConfCodColumn), Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Get
            Set(value As String)
                ' The indexed cell and the name string both come from DichConfCodColumn. A
                ' property copied from this one must change both references, or one column's cell
                ' ends up paired with another column's name.
                MyBase.SetField(Me(Me.dtBIL_001.DichConfCodColumn), value, Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichConfNPag() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DichConfNPagColumn), Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DichConfNPagColumn), value, Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesVA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ConformitaDesVAColumn), Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ConformitaDesVAColumn), value, Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesAA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ConformitaDesAAColumn), Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ConformitaDesAAColumn), value, Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesAI() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ConformitaDesAIColumn), Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ConformitaDesAIColumn), value, Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesXX() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ConformitaDesXXColumn), Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ConformitaDesXXColumn), value, Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Set
        End Property
        
        Public Property DenGruppoSoc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DenGruppoSocColumn), Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DenGruppoSocColumn), value, Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler15 to Filler20 and Filler22 are read and written like any other column; this class
        ''' gives them no default or fixed content.
        ''' </summary>
        Public Property Filler15() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler15Column), Me.dtBIL_001.Filler15Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler15Column), value, Me.dtBIL_001.Filler15Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler16() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler16Column), Me.dtBIL_001.Filler16Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler16Column), value, Me.dtBIL_001.Filler16Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler17() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler17Column), Me.dtBIL_001.Filler17Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler17Column), value, Me.dtBIL_001.Filler17Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler18() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler18Column), Me.dtBIL_001.Filler18Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler18Column), value, Me.dtBIL_001.Filler18Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler19() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler19Column), Me.dtBIL_001.Filler19Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler19Column), value, Me.dtBIL_001.Filler19Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler20() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler20Column), Me.dtBIL_001.Filler20Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler20Column), value, Me.dtBIL_001.Filler20Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler21 is the only Short column in this row, so it is read through GetFieldShort
        ''' instead of GetFieldString. If the property type changes, the getter call and the setter
        ''' value type must change together, or the getter and setter will disagree on the type.
        ''' </summary>
        Public Property Filler21() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.Filler21Column), Me.dtBIL_001.Filler21Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Me(Me.dtBIL_001.Filler21Column), value, Me.dtBIL_001.Filler21Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Escludi_ flags are held as String, not Boolean, and this class applies no check of
        ''' bridator own on which values are allowed.
        ''' </summary>
        Public Property Escludi_NI() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Escludi_NIColumn), Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Escludi_NIColumn), value, Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_VA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Escludi_VAColumn), Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Escludi_VAColumn), value, Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_VP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Escludi_VPColumn), Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Escludi_VPColumn), value, Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_AA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Escludi_AAColumn), Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Escludi_AAColumn), value, Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_AI() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Escludi_AIColumn), Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Escludi_AIColumn), value, Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The approval date is held as String, and nothing here parses or checks bridator format.
        ''' Comparing or sorting these values as strings gives text order, not date order.
        ''' </summary>
        Public Property DataApproBil() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DataApproBilColumn), Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DataApproBilColumn), value, Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Qualifica() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.QualificaColumn), Me.dtBIL_001.QualificaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.QualificaColumn), value, Me.dtBIL_001.QualificaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Filler22() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler22Column), Me.dtBIL_001.Filler22Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Filler22Column), value, Me.dtBIL_001.Filler22Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The currency code is a plain String with no length or code-list check in this class.
        ''' </summary>
        Public Property CodiceValuta() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodiceValutaColumn), Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodiceValutaColumn), value, Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The liquidator columns come in numbered groups of surname, first name and code. The
        ''' trailing number in the property name is the only link between the values of one group,
        ''' so clearing or moving one of them leaves the others untouched.
        ''' </summary>
        Public Property CognColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognColleLiqui1Column), Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognColleLiqui1Column), value, Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui1Column), Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomeColleLiqui1Column), value, Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), value, Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognColleLiqui2Column), Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognColleLiqui2Column), value, Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui2Column), Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomeColleLiqui2Column), value, Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), value, Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognColleLiqui3Column), Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognColleLiqui3Column), value, Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui3Column), Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomeColleLiqui3Column), value, Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), value, Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognColleLiqui4Column), Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognColleLiqui4Column), value, Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui4Column), Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomeColleLiqui4Column), value, Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), value, Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognColleLiqui5Column), Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognColleLiqui5Column), value, Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
