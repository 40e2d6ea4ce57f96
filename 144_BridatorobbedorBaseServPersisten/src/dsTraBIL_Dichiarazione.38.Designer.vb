Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_301Row
        Inherits DataRowBase
        
        Public Property NomeAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDFAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDFAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDFAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDFAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDFAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF01() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF01Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF01Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF01Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF01Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF02() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF02Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF02Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF02Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF02Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF03() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF03Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF03Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF03Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF03Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF04() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF04Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF04Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF04Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF04Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF05() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF05Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF05Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF05Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF05Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognPresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognPresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognPresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognPresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognPresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomePresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomePresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomePresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomePresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomePresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaPresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaPresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaPresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognPresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognPresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognPresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognPresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognPresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomePresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomePresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomePresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomePresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomePresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaPresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaPresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaPresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
    End Class
    
End Class
