Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NomeAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiDelColumn), Me.dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiDelColumn), value, Me.dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDFAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDFAmmiDelColumn), Me.dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDFAmmiDelColumn), value, Me.dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiDelColumn), Me.dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiDelColumn), value, Me.dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiDisColumn), Me.dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiDisColumn), value, Me.dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiDisColumn), Me.dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiDisColumn), value, Me.dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiDisColumn), Me.dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiDisColumn), value, Me.dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon1Column), Me.dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon1Column), value, Me.dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon1Column), Me.dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon1Column), value, Me.dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF01() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF01Column), Me.dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF01Column), value, Me.dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon1Column), Me.dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon1Column), value, Me.dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon2Column), Me.dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon2Column), value, Me.dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon2Column), Me.dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon2Column), value, Me.dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF02() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF02Column), Me.dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF02Column), value, Me.dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon2Column), Me.dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon2Column), value, Me.dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon3Column), Me.dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon3Column), value, Me.dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon3Column), Me.dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon3Column), value, Me.dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF03() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF03Column), Me.dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF03Column), value, Me.dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon3Column), Me.dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon3Column), value, Me.dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon4Column), Me.dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon4Column), value, Me.dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon4Column), Me.dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon4Column), value, Me.dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF04() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF04Column), Me.dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF04Column), value, Me.dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon4Column), Me.dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon4Column), value, Me.dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon5Column), Me.dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon5Column), value, Me.dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon5Column), Me.dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon5Column), value, Me.dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF05() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF05Column), Me.dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF05Column), value, Me.dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon5Column), Me.dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon5Column), value, Me.dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CognPresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognPresDualColumn), Me.dtBIL_001.CognPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognPresDualColumn), value, Me.dtBIL_001.CognPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomePresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomePresDualColumn), Me.dtBIL_001.NomePresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomePresDualColumn), value, Me.dtBIL_001.NomePresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaPresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaPresDualColumn), Me.dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaPresDualColumn), value, Me.dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognCollColumn), Me.dtBIL_001.CognCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognCollColumn), value, Me.dtBIL_001.CognCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeCollColumn), Me.dtBIL_001.NomeCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeCollColumn), value, Me.dtBIL_001.NomeCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaCollColumn), Me.dtBIL_001.CodAnaCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaCollColumn), value, Me.dtBIL_001.CodAnaCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognPresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognPresComiColumn), Me.dtBIL_001.CognPresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognPresComiColumn), value, Me.dtBIL_001.CognPresComiColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomePresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomePresComiColumn), Me.dtBIL_001.NomePresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomePresComiColumn), value, Me.dtBIL_001.NomePresComiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaPresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaPresComiColumn), Me.dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaPresComiColumn), value, Me.dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
