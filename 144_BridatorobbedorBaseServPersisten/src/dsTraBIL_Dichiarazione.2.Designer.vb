Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_001 As _BIL_001DataTable
        
        Public Property DatNasColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasColleLiqui5Column), value, Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui5Column), Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComColleLiqui5Column), value, Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui5Column), Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComColleLiqui5Column), value, Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPre As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPreColumn), Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPreColumn), value, Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresColumn), Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresColumn), value, Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresColumn), Me.dtBIL_001.ComPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresColumn), value, Me.dtBIL_001.ComPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmDelColumn), Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmDelColumn), value, Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmDelColumn), Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmDelColumn), value, Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmDelColumn), Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmDelColumn), value, Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiDisColumn), value, Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiDisColumn), Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiDisColumn), value, Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiDisColumn), Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiDisColumn), value, Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon1Column), value, Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon1Column), Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon1Column), value, Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon1Column), Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon1Column), value, Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon2Column), value, Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon2Column), Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon2Column), value, Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon2Column), Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon2Column), value, Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon3Column), value, Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon3Column), Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon3Column), value, Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon3Column), Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon3Column), value, Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon4Column), value, Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon4Column), Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon4Column), value, Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon4Column), Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon4Column), value, Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon5Column), value, Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon5Column), Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon5Column), value, Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon5Column), Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon5Column), value, Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPresDirColumn), Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPresDirColumn), value, Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresDirColumn), Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresDirColumn), value, Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresDirColumn), Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresDirColumn), value, Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPresDualColumn), Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPresDualColumn), value, Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresDualColumn), Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresDualColumn), value, Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresDualColumn), Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresDualColumn), value, Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfCodComFis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCodComFisColumn), Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ProfCodComFisColumn), value, Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfComFis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfComFisColumn), Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ProfComFisColumn), value, Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
