Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Security.Permissions

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every property in this row follows one pattern. The getter hands the current cell and
        ''' bridator column name to GetFieldString, and the setter hands the current cell, the new value
        ''' and the column name to SetField. Conversion lives in the base class, so nothing here
        ''' checks length, format or empty values.
        ''' </summary>
        Public Property IndResPres() As String
            Get
                ' The column object and the column name must refer to the same column. Indexing
                ' the row by a DataColumn from another table raises an ArgumentException, and a
                ' mismatched name would travel with the wrong cell. When copying a block, edit
                ' both references together.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResPresColumn), Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Get
            Set
                ' The write itself is left to SetField, and this setter never assigns to the row
                ' indexer directly. Any handling of null or empty input on write therefore happens
                ' there, not here.
                MyBase.SetField(Me(Me.dtBIL_001.IndResPresColumn), value, Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other contact fields, the phone number is kept as plain text, so a leading zero
        ''' or a plus sign survives unchanged.
        ''' </summary>
        Public Property TelefonoPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoPresColumn), Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoPresColumn), value, Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailPresColumn), Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailPresColumn), value, Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' From here the same run of fields repeats for each administrator role: AmmiDel, AmmiDis,
        ''' and the two slots AmmiCon1 and AmmiCon2. Each setter touches only bridator own column, so
        ''' filling one role never copies into or clears another.
        ''' </summary>
        Public Property CodFisAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDelColumn), Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiDelColumn), value, Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiDel and ComResAmmiDel are separate columns. Writing one leaves the other
        ''' unchanged, so callers must keep the pair consistent.
        ''' </summary>
        Public Property CodComResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDelColumn), Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiDelColumn), value, Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDelColumn), Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiDelColumn), value, Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDelColumn), Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiDelColumn), value, Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDelColumn), Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiDelColumn), value, Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDelColumn), Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiDelColumn), value, Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like every other field here, this takes any string. No format check is done in this
        ''' class.
        ''' </summary>
        Public Property TelefonoAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), value, Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This also takes any string, and it is not checked for a valid e-mail shape before it
        ''' reaches SetField.
        ''' </summary>
        Public Property EMailAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDelColumn), Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiDelColumn), value, Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The AmmiDis block keeps the same field order as the AmmiDel block above. A field added
        ''' to one role should be added to every role in the same position, so the groups stay
        ''' comparable.
        ''' </summary>
        Public Property CodFisAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDisColumn), Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiDisColumn), value, Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with the AmmiDel pair, CodComResAmmiDis and ComResAmmiDis are independent columns and
        ''' are not kept in step by this row.
        ''' </summary>
        Public Property CodComResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDisColumn), Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiDisColumn), value, Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDisColumn), Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiDisColumn), value, Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDisColumn), Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiDisColumn), value, Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDisColumn), Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiDisColumn), value, Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDisColumn), Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiDisColumn), value, Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), value, Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDisColumn), Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiDisColumn), value, Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' First of the two joint slots. Con1 and Con2 are independent columns, and nothing in this
        ''' row keeps them distinct or ordered, so callers decide which slot is filled first.
        ''' </summary>
        Public Property CodFisAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon1Column), Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon1Column), value, Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon1Column), Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon1Column), value, Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon1Column), Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon1Column), value, Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon1Column), Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon1Column), value, Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon1Column), Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon1Column), value, Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon1Column), Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon1Column), value, Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), value, Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon1Column), Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon1Column), value, Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Second joint slot, mirroring Con1 field for field. A field added to one slot needs bridator
        ''' twin here.
        ''' </summary>
        Public Property CodFisAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon2Column), Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon2Column), value, Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiCon2 and ComResAmmiCon2 are written separately. Updating one without the
        ''' other leaves the row holding mismatched values.
        ''' </summary>
        Public Property CodComResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon2Column), Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon2Column), value, Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon2Column), Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon2Column), value, Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon2Column), Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon2Column), value, Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon2Column), Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon2Column), value, Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon2Column), Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon2Column), value, Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), value, Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon2Column), Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon2Column), value, Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
