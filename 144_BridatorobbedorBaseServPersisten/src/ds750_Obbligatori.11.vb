Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlTypes

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>Gets N19c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N19c4(ByVal bolNegative As Boolean) As Int64
            Get
                ' N19c4 is read here only through the flagged overload, so the caller decides how
                ' negative values are handled. No plain getter or setter for N19c4 appears in this
                ' class.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c4Column), dt750_027.N19c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N19c5 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N19c5() As String
            Get
                ' Text fields are read without a negative flag. Only the numeric accessors take
                ' one. Each accessor passes the same column twice, once as the column object and
                ' once by bridator name, and both arguments must name the same column.
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N19c5Column), dt750_027.N19c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The value is handed to SetField unchanged. This setter does not trim, pad or cut
                ' it to the 9-character length stated in the summary.
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N19c5Column), value, dt750_027.N19c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N19c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N19c6() As Int64
            Get
                ' The plain getter always passes False as the negative flag. N19c6 therefore reads
                ' the same as N19c6(False), and changing this literal changes every caller that
                ' uses the plain form.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c6Column), dt750_027.N19c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' This setter does not check the 0 - 999999999999 range from the summary itself;
                ' the value goes straight to SetField. Int64 is needed for the 12-digit range. The
                ' upper bound 999,999,999,999 is far below the Int64 maximum of about 9.22 ×
                ' 10^18, but well above the Int32 maximum of 2,147,483,647.
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N19c6Column), value, dt750_027.N19c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N19c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N19c6(ByVal bolNegative As Boolean) As Int64
            Get
                ' In Visual Basic this is a separate property from the parameterless N19c6,
                ' distinguished only by bridator parameter. Because it is ReadOnly, writes must go
                ' through the parameterless form. The flag is passed through as given, so only a
                ' True argument makes this read differ from the plain getter.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c6Column), dt750_027.N19c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c1 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c1() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c1Column), dt750_027.N20c1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c1Column), value, dt750_027.N20c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c2() As Int64
            Get
                ' Like the other plain numeric getters, this one fixes the negative flag to False.
                ' Callers that need the other handling must use the N20c2(bolNegative) overload.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c2Column), dt750_027.N20c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c2Column), value, dt750_027.N20c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c2Column), dt750_027.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c3 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c3() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c3Column), dt750_027.N20c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c3Column), value, dt750_027.N20c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c4() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c4Column), dt750_027.N20c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c4Column), value, dt750_027.N20c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c4(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c4Column), dt750_027.N20c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c5 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c5() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c5Column), dt750_027.N20c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c5Column), value, dt750_027.N20c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c6() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c6Column), dt750_027.N20c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c6Column), value, dt750_027.N20c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c6(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c6Column), dt750_027.N20c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N21 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N21() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21Column), dt750_027.N21Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N21Column), value, dt750_027.N21Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N21 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21Column), dt750_027.N21Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N21c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N21c2() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21c2Column), dt750_027.N21c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N21c2Column), value, dt750_027.N21c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N21c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21c2Column), dt750_027.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N23 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N23() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N23Column), dt750_027.N23Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N23Column), value, dt750_027.N23Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N23 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N23Column), dt750_027.N23Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N24 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N24() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N24Column), dt750_027.N24Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N24Column), value, dt750_027.N24Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N24 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N24Column), dt750_027.N24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N25 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N25() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N25Column), dt750_027.N25Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N25Column), value, dt750_027.N25Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N25 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N25Column), dt750_027.N25Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c1 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c1() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c1Column), dt750_027.N26c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c1Column), value, dt750_027.N26c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c1 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c1(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c1Column), dt750_027.N26c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c2() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c2Column), dt750_027.N26c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c2Column), value, dt750_027.N26c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c2Column), dt750_027.N26c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c3 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c3() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c3Column), dt750_027.N26c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c3Column), value, dt750_027.N26c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c3 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c3(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c3Column), dt750_027.N26c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4_DaSP (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4_DaSP() As Int64
            Get
                ' N26c4_DaSP, N26c4_Altri and N26c4 are three separate columns. Writing either of
                ' the first two does not change N26c4 here, so any total across them has to be
                ' kept in step by the caller.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_DaSPColumn), dt750_027.N26c4_DaSPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4_DaSPColumn), value, dt750_027.N26c4_DaSPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4_DaSP (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4_DaSP(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_DaSPColumn), dt750_027.N26c4_DaSPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4_Altri (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4_Altri() As Int64
            Get
                ' This setter writes only the N26c4_Altri column. N26c4_DaSP and N26c4 are left as
                ' they were.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_AltriColumn), dt750_027.N26c4_AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4_AltriColumn), value, dt750_027.N26c4_AltriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4_Altri (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4_Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_AltriColumn), dt750_027.N26c4_AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4() As Int64
            Get
                ' N26c4 is stored in bridator own column, not computed from N26c4_DaSP and N26c4_Altri.
                ' Reading it returns whatever was last written to this column.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4Column), dt750_027.N26c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4Column), value, dt750_027.N26c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4Column), dt750_027.N26c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c5 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c5() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c5Column), dt750_027.N26c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c5Column), value, dt750_027.N26c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c5 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c5(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c5Column), dt750_027.N26c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26DiCui60 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26DiCui60() As Int64
            Get
                ' N26DiCui60 and N26DiCui30 are independent columns. Neither is derived from
                ' N26c5, N26c6 or each other in this class, and each setter touches only bridator own
                ' column.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui60Column), dt750_027.N26DiCui60Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26DiCui60Column), value, dt750_027.N26DiCui60Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26DiCui60 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui60Column), dt750_027.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26DiCui30 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26DiCui30() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui30Column), dt750_027.N26DiCui30Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26DiCui30Column), value, dt750_027.N26DiCui30Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26DiCui30 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui30Column), dt750_027.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c6() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c6Column), dt750_027.N26c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c6Column), value, dt750_027.N26c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c6(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c6Column), dt750_027.N26c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c7 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c7() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c7Column), dt750_027.N26c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c7Column), value, dt750_027.N26c7Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c7 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c7(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c7Column), dt750_027.N26c7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets NumRighiS41 (Campo Numerico di lunghezza 2 senza vincoli di intervallo).</summary>
        ''' <value>Numero di righi nel quadro S41 .</value>
        Public Property NumRighiS41() As Int16
            Get
                ' The count is read with GetFieldShort, which takes no negative flag, unlike the
                ' Int64 amounts. A 2-digit count, at most 99, fits easily in Int16, whose maximum
                ' is 32,767.
                Return MyBase.GetFieldShort(Of Object)(MyBase.Item(dt750_027.NumRighiS41Column), dt750_027.NumRighiS41Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Storing this count does not add or remove any rows. It is written independently
                ' of however many rows actually exist, so the caller keeps the two in agreement.
                MyBase.SetField(Of Int16)(MyBase.Item(dt750_027.NumRighiS41Column), value, dt750_027.NumRighiS41Column.ColumnName)
            End Set
        End Property
    End Class

End Class
