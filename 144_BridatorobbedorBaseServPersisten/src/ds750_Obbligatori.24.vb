Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_034Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Read/write accessor for the ImpSostQ25c4 amount. The raw cell is fetched through the
        ''' DataRow indexer by DataColumn, and the column name goes to the helper as a separate
        ''' argument. Turning the stored object into a Decimal, including any DBNull handling, is
        ''' left entirely to GetFieldDec; nothing here checks the value first.
        ''' </summary>
        Public Property ImpSostQ25c4() As Decimal
            Get
                ' The indexer column and the name argument must refer to the same column. If they
                ' drift apart, the value read and the name handed to the helper describe different
                ' fields.
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName)
            End Get
            Set
                ' The current cell content is passed in alongside the new value and the column
                ' name. Whatever SetField does with the old value is decided by the shared
                ' base-class helper, not here.
                SetField(Me(Me.dt750_034.ImpSostQ25c4Column), value, dt750_034.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload is selected only when a Boolean argument is supplied. The flag goes
        ''' unchanged to GetFieldDec to ask for the value as negative. It is read-only, so writes
        ''' always go through the parameterless property above. Because both overloads share one
        ''' name, an unqualified ImpSostQ25c4 reference always resolves to the read/write form.
        ''' </summary>
        Public ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Every amount below repeats the same pair: a read/write Decimal property plus a read-only
        ''' Boolean overload over the same column. A new column needs both members. In each member
        ''' the column is named twice, once in the indexer and once through ColumnName.
        ''' </summary>
        Public Property ImpSostQ25c6() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ25c6Column), value, dt750_034.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ28() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ28Column), value, dt750_034.ImpSostQ28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ69_1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ69_1Column), value, dt750_034.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosNoleggio() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSosNoleggioColumn), value, dt750_034.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ97() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ97Column), value, dt750_034.ImpSostQ97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ98() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ98Column), value, dt750_034.ImpSostQ98Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ98(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' DataScad is the only field held as String and read through GetFieldString. No date
        ''' parsing or format check happens in this accessor, so callers get exactly what the column
        ''' stores. It has no negative overload.
        ''' </summary>
        Public Property DataScad() As String
            Get
                Return GetFieldString(Me(Me.dt750_034.DataScadColumn), dt750_034.DataScadColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.DataScadColumn), value, dt750_034.DataScadColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like the amounts above, this column has both a read/write form and a read-only form that
        ''' takes the negative flag. A caller that needs the negated value must use the Boolean
        ''' overload rather than negating the result itself, to stay consistent with the other
        ''' fields.
        ''' </summary>
        Public Property ImpAdegEsIni_Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), value, dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpAdegEsIni_Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT10Column), value, dt750_034.SalSostT10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT29Column), value, dt750_034.SalSostT29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT39() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT39Column), value, dt750_034.SalSostT39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The property and column names are used exactly as the table defines them. A rename must
        ''' change the property, the indexer column and the ColumnName reference together.
        ''' </summary>
        Public Property SalSostT105T106_II() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT105T106_IIColumn), value, dt750_034.SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT107T108() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT107T108Column), value, dt750_034.SalSostT107T108Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpUtiliAssogRM() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpUtiliAssogRMColumn), value, dt750_034.ImpUtiliAssogRMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpUtiliAssogRM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostM17Column), value, dt750_034.SalSostM17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostM18Column), value, dt750_034.SalSostM18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SostM_SezVIIColumn), value, dt750_034.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SostM_SezVII_I() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SostM_SezVII_IColumn), value, dt750_034.SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' From here on the setters declare their parameter explicitly as Value As Decimal. This
        ''' behaves the same as the implicit value parameter used above, because Visual Basic names
        ''' are case-insensitive and the property type is already Decimal.
        ''' </summary>
        Public Property ImpSost20_Q14_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q14_5Column), Value, dt750_034.ImpSost20_Q14_5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same read-only negative-flag overload as the earlier amounts. Only the getter exists, so
        ''' assigning through this signature does not compile.
        ''' </summary>
        Public ReadOnly Property ImpSost20_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost20_Q92_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q92_5Column), Value, dt750_034.ImpSost20_Q92_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost20_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Last pair in the row. Each accessor of a new column added after it must reference that
        ''' column's own entries on dt750_034.
        ''' </summary>
        Public Property ImpSost20_Q93_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q93_5Column), Value, dt750_034.ImpSost20_Q93_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost20_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
