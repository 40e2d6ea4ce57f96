Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_301Row
        Inherits DataRowBase
        
        Public Property DichConfCod() As String
            Get
                ' The raw cell is passed as an Object, which can be DBNull for an unset column.
                ' Turning it into a String, including that case, is left to GetFieldString, and
                ' every string getter in this row handles it the same way.
                DichConfCod = Me.GetFieldString(Me(Me.dtBIL_301.DichConfCodColumn), Me.dtBIL_301.DichConfCodColumn.ColumnName)
            End Get
            Set
                ' SetField receives the current cell content as well as the new value and the
                ' column name. This row never assigns a cell directly, so every field shares that
                ' one write path.
                Call Me.SetField(Me(Me.dtBIL_301.DichConfCodColumn), Value, Me.dtBIL_301.DichConfCodColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichConfNPag() As String
            Get
                DichConfNPag = Me.GetFieldString(Me(Me.dtBIL_301.DichConfNPagColumn), Me.dtBIL_301.DichConfNPagColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.DichConfNPagColumn), Value, Me.dtBIL_301.DichConfNPagColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesVA() As String
            Get
                ConformitaDesVA = Me.GetFieldString(Me(Me.dtBIL_301.ConformitaDesVAColumn), Me.dtBIL_301.ConformitaDesVAColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.ConformitaDesVAColumn), Value, Me.dtBIL_301.ConformitaDesVAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesAA() As String
            Get
                ConformitaDesAA = Me.GetFieldString(Me(Me.dtBIL_301.ConformitaDesAAColumn), Me.dtBIL_301.ConformitaDesAAColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.ConformitaDesAAColumn), Value, Me.dtBIL_301.ConformitaDesAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesAI() As String
            Get
                ConformitaDesAI = Me.GetFieldString(Me(Me.dtBIL_301.ConformitaDesAIColumn), Me.dtBIL_301.ConformitaDesAIColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.ConformitaDesAIColumn), Value, Me.dtBIL_301.ConformitaDesAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConformitaDesXX() As String
            Get
                ConformitaDesXX = Me.GetFieldString(Me(Me.dtBIL_301.ConformitaDesXXColumn), Me.dtBIL_301.ConformitaDesXXColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.ConformitaDesXXColumn), Value, Me.dtBIL_301.ConformitaDesXXColumn.ColumnName)
            End Set
        End Property
        
        Public Property DenGruppoSoc() As String
            Get
                DenGruppoSoc = Me.GetFieldString(Me(Me.dtBIL_301.DenGruppoSocColumn), Me.dtBIL_301.DenGruppoSocColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.DenGruppoSocColumn), Value, Me.dtBIL_301.DenGruppoSocColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler fields are read and written exactly like the named fields. Each one still needs
        ''' bridator own column in the table, because the accessor looks that column up by reference.
        ''' </summary>
        Public Property Filler15() As String
            Get
                Filler15 = Me.GetFieldString(Me(Me.dtBIL_301.Filler15Column), Me.dtBIL_301.Filler15Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler15Column), Value, Me.dtBIL_301.Filler15Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler16() As String
            Get
                Filler16 = Me.GetFieldString(Me(Me.dtBIL_301.Filler16Column), Me.dtBIL_301.Filler16Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler16Column), Value, Me.dtBIL_301.Filler16Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler17() As String
            Get
                Filler17 = Me.GetFieldString(Me(Me.dtBIL_301.Filler17Column), Me.dtBIL_301.Filler17Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler17Column), Value, Me.dtBIL_301.Filler17Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler18() As String
            Get
                Filler18 = Me.GetFieldString(Me(Me.dtBIL_301.Filler18Column), Me.dtBIL_301.Filler18Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler18Column), Value, Me.dtBIL_301.Filler18Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler19() As String
            Get
                Filler19 = Me.GetFieldString(Me(Me.dtBIL_301.Filler19Column), Me.dtBIL_301.Filler19Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler19Column), Value, Me.dtBIL_301.Filler19Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler20() As String
            Get
                Filler20 = Me.GetFieldString(Me(Me.dtBIL_301.Filler20Column), Me.dtBIL_301.Filler20Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler20Column), Value, Me.dtBIL_301.Filler20Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler21 is the only Short field in this section; all the others are strings. If bridator
        ''' column type changes, this property type and the GetFieldShort call must change with it.
        ''' </summary>
        Public Property Filler21() As Short
            Get
                ' This cell is read with GetFieldShort, not GetFieldString. Swapping the helper
                ' while the column stays numeric would change the type handed to callers.
                Filler21 = Me.GetFieldShort(Me(Me.dtBIL_301.Filler21Column), Me.dtBIL_301.Filler21Column.ColumnName)
            End Get
            Set
                ' Value is a Short here, but it goes through the same SetField call the string
                ' setters use.
                Call Me.SetField(Me(Me.dtBIL_301.Filler21Column), Value, Me.dtBIL_301.Filler21Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Escludi_ flags are plain strings, not Booleans. Whatever values count as set or
        ''' unset is decided outside this row.
        ''' </summary>
        Public Property Escludi_NI() As String
            Get
                Escludi_NI = Me.GetFieldString(Me(Me.dtBIL_301.Escludi_NIColumn), Me.dtBIL_301.Escludi_NIColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Escludi_NIColumn), Value, Me.dtBIL_301.Escludi_NIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_VA() As String
            Get
                Escludi_VA = Me.GetFieldString(Me(Me.dtBIL_301.Escludi_VAColumn), Me.dtBIL_301.Escludi_VAColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Escludi_VAColumn), Value, Me.dtBIL_301.Escludi_VAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_VP() As String
            Get
                Escludi_VP = Me.GetFieldString(Me(Me.dtBIL_301.Escludi_VPColumn), Me.dtBIL_301.Escludi_VPColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Escludi_VPColumn), Value, Me.dtBIL_301.Escludi_VPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_AA() As String
            Get
                Escludi_AA = Me.GetFieldString(Me(Me.dtBIL_301.Escludi_AAColumn), Me.dtBIL_301.Escludi_AAColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Escludi_AAColumn), Value, Me.dtBIL_301.Escludi_AAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Escludi_AI() As String
            Get
                Escludi_AI = Me.GetFieldString(Me(Me.dtBIL_301.Escludi_AIColumn), Me.dtBIL_301.Escludi_AIColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Escludi_AIColumn), Value, Me.dtBIL_301.Escludi_AIColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The approval date is kept as a String, so this row does no date parsing or validation.
        ''' The stored text is whatever the caller supplies.
        ''' </summary>
        Public Property DataApproBil() As String
            Get
                DataApproBil = Me.GetFieldString(Me(Me.dtBIL_301.DataApproBilColumn), Me.dtBIL_301.DataApproBilColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.DataApproBilColumn), Value, Me.dtBIL_301.DataApproBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Qualifica() As String
            Get
                Qualifica = Me.GetFieldString(Me(Me.dtBIL_301.QualificaColumn), Me.dtBIL_301.QualificaColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.QualificaColumn), Value, Me.dtBIL_301.QualificaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Filler22() As String
            Get
                Filler22 = Me.GetFieldString(Me(Me.dtBIL_301.Filler22Column), Me.dtBIL_301.Filler22Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.Filler22Column), Value, Me.dtBIL_301.Filler22Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The currency code is likewise a free String, with no check against a list of codes at
        ''' this level.
        ''' </summary>
        Public Property CodiceValuta() As String
            Get
                CodiceValuta = Me.GetFieldString(Me(Me.dtBIL_301.CodiceValutaColumn), Me.dtBIL_301.CodiceValutaColumn.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CodiceValutaColumn), Value, Me.dtBIL_301.CodiceValutaColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Liquidators are held in numbered slots, each with surname, first name and code columns.
        ''' The slot number is part of both the property name and the column name, so there is no
        ''' indexed access across slots.
        ''' </summary>
        Public Property CognColleLiqui1() As String
            Get
                CognColleLiqui1 = Me.GetFieldString(Me(Me.dtBIL_301.CognColleLiqui1Column), Me.dtBIL_301.CognColleLiqui1Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CognColleLiqui1Column), Value, Me.dtBIL_301.CognColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui1() As String
            Get
                NomeColleLiqui1 = Me.GetFieldString(Me(Me.dtBIL_301.NomeColleLiqui1Column), Me.dtBIL_301.NomeColleLiqui1Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.NomeColleLiqui1Column), Value, Me.dtBIL_301.NomeColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui1() As String
            Get
                CodAnaColleLiqui1 = Me.GetFieldString(Me(Me.dtBIL_301.CodAnaColleLiqui1Column), Me.dtBIL_301.CodAnaColleLiqui1Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CodAnaColleLiqui1Column), Value, Me.dtBIL_301.CodAnaColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui2() As String
            Get
                CognColleLiqui2 = Me.GetFieldString(Me(Me.dtBIL_301.CognColleLiqui2Column), Me.dtBIL_301.CognColleLiqui2Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CognColleLiqui2Column), Value, Me.dtBIL_301.CognColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui2() As String
            Get
                NomeColleLiqui2 = Me.GetFieldString(Me(Me.dtBIL_301.NomeColleLiqui2Column), Me.dtBIL_301.NomeColleLiqui2Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.NomeColleLiqui2Column), Value, Me.dtBIL_301.NomeColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui2() As String
            Get
                CodAnaColleLiqui2 = Me.GetFieldString(Me(Me.dtBIL_301.CodAnaColleLiqui2Column), Me.dtBIL_301.CodAnaColleLiqui2Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CodAnaColleLiqui2Column), Value, Me.dtBIL_301.CodAnaColleLiqui2Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui3() As String
            Get
                CognColleLiqui3 = Me.GetFieldString(Me(Me.dtBIL_301.CognColleLiqui3Column), Me.dtBIL_301.CognColleLiqui3Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CognColleLiqui3Column), Value, Me.dtBIL_301.CognColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui3() As String
            Get
                NomeColleLiqui3 = Me.GetFieldString(Me(Me.dtBIL_301.NomeColleLiqui3Column), Me.dtBIL_301.NomeColleLiqui3Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.NomeColleLiqui3Column), Value, Me.dtBIL_301.NomeColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui3() As String
            Get
                CodAnaColleLiqui3 = Me.GetFieldString(Me(Me.dtBIL_301.CodAnaColleLiqui3Column), Me.dtBIL_301.CodAnaColleLiqui3Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CodAnaColleLiqui3Column), Value, Me.dtBIL_301.CodAnaColleLiqui3Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui4() As String
            Get
                CognColleLiqui4 = Me.GetFieldString(Me(Me.dtBIL_301.CognColleLiqui4Column), Me.dtBIL_301.CognColleLiqui4Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CognColleLiqui4Column), Value, Me.dtBIL_301.CognColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeColleLiqui4() As String
            Get
                NomeColleLiqui4 = Me.GetFieldString(Me(Me.dtBIL_301.NomeColleLiqui4Column), Me.dtBIL_301.NomeColleLiqui4Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.NomeColleLiqui4Column), Value, Me.dtBIL_301.NomeColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColleLiqui4() As String
            Get
                CodAnaColleLiqui4 = Me.GetFieldString(Me(Me.dtBIL_301.CodAnaColleLiqui4Column), Me.dtBIL_301.CodAnaColleLiqui4Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CodAnaColleLiqui4Column), Value, Me.dtBIL_301.CodAnaColleLiqui4Column.ColumnName)
            End Set
        End Property
        
        Public Property CognColleLiqui5() As String
            Get
                CognColleLiqui5 = Me.GetFieldString(Me(Me.dtBIL_301.CognColleLiqui5Column), Me.dtBIL_301.CognColleLiqui5Column.ColumnName)
            End Get
            Set
                Call Me.SetField(Me(Me.dtBIL_301.CognColleLiqui5Column), Value, Me.dtBIL_301.CognColleLiqui5Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
