Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each property maps to one column of the same table. The row indexer picks the value by
        ''' the column object, and that same column's ColumnName is passed along, so the name passed
        ''' always matches the column being read or written.
        ''' </summary>
        Public Property NomeAmmiDel() As String
            Get
                ' Me(column) hands the raw stored object to GetFieldString, so whatever the column
                ' holds, including DBNull for an unset field, is turned into a String there and
                ' not here.
                Return GetFieldString(Me(dtBIL_001.NomeAmmiDelColumn), dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The current cell value is passed first and the new value second. What ends up in
                ' the row, and how Nothing is stored, is left to SetField.
                SetField(Of String)(Me(dtBIL_001.NomeAmmiDelColumn), value, dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' When adding a field by copying a block, replace the column in all four places, in both
        ''' Get and Set. A mismatch would read one column and report another column's name, or write
        ''' a different column than the one it reads.
        ''' </summary>
        Public Property FirmaDocPDFAmmiDel() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDFAmmiDelColumn), dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDFAmmiDelColumn), value, dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The row indexer throws an ArgumentException for a column that belongs to another table,
        ''' so every column used here has to come from dtBIL_001 itself.
        ''' </summary>
        Public Property CodAnaAmmiDel() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiDelColumn), dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiDelColumn), value, dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CognAmmiDis() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiDisColumn), dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiDisColumn), value, dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiDis() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiDisColumn), dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiDisColumn), value, dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiDis() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiDisColumn), dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiDisColumn), value, dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CognAmmiCon1 through CodAnaAmmiCon5 repeat one four-field block for each number from 1
        ''' to 5. FirmaDocPDF01 to FirmaDocPDF05 sit inside the block with the same number, so
        ''' FirmaDocPDF03 goes with CognAmmiCon3, NomeAmmiCon3 and CodAnaAmmiCon3.
        ''' </summary>
        Public Property CognAmmiCon1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiCon1Column), dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiCon1Column), value, dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiCon1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiCon1Column), dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiCon1Column), value, dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This signature field is tied to bridator block only by the number suffix, not by the AmmiCon
        ''' name, so renumbering the blocks means renumbering FirmaDocPDF0n along with them.
        ''' </summary>
        Public Property FirmaDocPDF01() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDF01Column), dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDF01Column), value, dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiCon1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiCon1Column), dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiCon1Column), value, dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CognAmmiCon2() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiCon2Column), dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiCon2Column), value, dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiCon2() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiCon2Column), dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiCon2Column), value, dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property FirmaDocPDF02() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDF02Column), dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDF02Column), value, dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiCon2() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiCon2Column), dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiCon2Column), value, dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CognAmmiCon3() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiCon3Column), dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiCon3Column), value, dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiCon3() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiCon3Column), dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiCon3Column), value, dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property FirmaDocPDF03() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDF03Column), dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDF03Column), value, dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiCon3() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiCon3Column), dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiCon3Column), value, dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property CognAmmiCon4() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiCon4Column), dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiCon4Column), value, dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiCon4() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiCon4Column), dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiCon4Column), value, dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property FirmaDocPDF04() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDF04Column), dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDF04Column), value, dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiCon4() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiCon4Column), dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiCon4Column), value, dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property CognAmmiCon5() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognAmmiCon5Column), dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognAmmiCon5Column), value, dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property NomeAmmiCon5() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeAmmiCon5Column), dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeAmmiCon5Column), value, dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property FirmaDocPDF05() As String
            Get
                Return GetFieldString(Me(dtBIL_001.FirmaDocPDF05Column), dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.FirmaDocPDF05Column), value, dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmmiCon5() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaAmmiCon5Column), dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaAmmiCon5Column), value, dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The PresDual, Coll and PresComi groups below each have three accessors, Cogn, Nome and
        ''' CodAna, with no FirmaDocPDF field among them.
        ''' </summary>
        Public Property CognPresDual() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognPresDualColumn), dtBIL_001.CognPresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognPresDualColumn), value, dtBIL_001.CognPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresDual() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomePresDualColumn), dtBIL_001.NomePresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomePresDualColumn), value, dtBIL_001.NomePresDualColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaPresDual() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaPresDualColumn), dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaPresDualColumn), value, dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property CognColl() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognCollColumn), dtBIL_001.CognCollColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognCollColumn), value, dtBIL_001.CognCollColumn.ColumnName)
            End Set
        End Property

        Public Property NomeColl() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomeCollColumn), dtBIL_001.NomeCollColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomeCollColumn), value, dtBIL_001.NomeCollColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaColl() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaCollColumn), dtBIL_001.CodAnaCollColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaCollColumn), value, dtBIL_001.CodAnaCollColumn.ColumnName)
            End Set
        End Property

        Public Property CognPresComi() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CognPresComiColumn), dtBIL_001.CognPresComiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CognPresComiColumn), value, dtBIL_001.CognPresComiColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresComi() As String
            Get
                Return GetFieldString(Me(dtBIL_001.NomePresComiColumn), dtBIL_001.NomePresComiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.NomePresComiColumn), value, dtBIL_001.NomePresComiColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaPresComi() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodAnaPresComiColumn), dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodAnaPresComiColumn), value, dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
