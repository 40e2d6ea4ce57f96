Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each amount uses one pattern: a read-write property X that reads and writes the table's
        ''' XColumn, plus a read-only overload X(bolNegative) on that same column. When adding or
        ''' renaming a field, change both members together. A mismatch would make two overloads with
        ''' one name read different columns.
        ''' </summary>
        Public Property PerdEsCorC6() As Long
            Get
                ' The plain getter always passes False as the third argument. It therefore gives
                ' the same result as the overload called with bolNegative set to False.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsCorC6Column), dtBIL_006.PerdEsCorC6Column.ColumnName, False)
            End Get
            Set
                ' The column and bridator name are passed as separate arguments. Take both from the
                ' same column object so they cannot drift apart when a column is renamed or copied
                ' to a new field.
                MyBase.SetField(MyBase.Item(dtBIL_006.PerdEsCorC6Column), Value, dtBIL_006.PerdEsCorC6Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The flag is forwarded unchanged to GetFieldlong, and this overload adds no logic of bridator
        ''' own. It has no setter, so writes always go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property PerdEsCorC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsCorC6Column), dtBIL_006.PerdEsCorC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DividendiC6Column), dtBIL_006.DividendiC6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.DividendiC6Column), Value, dtBIL_006.DividendiC6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DividendiC6Column), dtBIL_006.DividendiC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtiPerdEsC6Column), dtBIL_006.UtiPerdEsC6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.UtiPerdEsC6Column), Value, dtBIL_006.UtiPerdEsC6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtiPerdEsC6Column), dtBIL_006.UtiPerdEsC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DifferenzeC6Column), dtBIL_006.DifferenzeC6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.DifferenzeC6Column), Value, dtBIL_006.DifferenzeC6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DifferenzeC6Column), dtBIL_006.DifferenzeC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AltriMoviC6Column), dtBIL_006.AltriMoviC6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.AltriMoviC6Column), Value, dtBIL_006.AltriMoviC6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AltriMoviC6Column), dtBIL_006.AltriMoviC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoChiuC6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoChiuC6Column), dtBIL_006.SaldoChiuC6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.SaldoChiuC6Column), Value, dtBIL_006.SaldoChiuC6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoChiuC6Column), dtBIL_006.SaldoChiuC6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The C7 fields use the same accessor pair as the C6 fields, each over bridator own column. A
        ''' change to the pattern in one group should be mirrored in the other so the two groups
        ''' keep behaving alike.
        ''' </summary>
        Public Property SaldoIniC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoIniC7Column), dtBIL_006.SaldoIniC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.SaldoIniC7Column), Value, dtBIL_006.SaldoIniC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoIniC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoIniC7Column), dtBIL_006.SaldoIniC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AumCapSocC7Column), dtBIL_006.AumCapSocC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.AumCapSocC7Column), Value, dtBIL_006.AumCapSocC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AumCapSocC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AumCapSocC7Column), dtBIL_006.AumCapSocC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersamAziC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.VersamAziC7Column), dtBIL_006.VersamAziC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.VersamAziC7Column), Value, dtBIL_006.VersamAziC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VersamAziC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.VersamAziC7Column), dtBIL_006.VersamAziC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsPreC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsPreC7Column), dtBIL_006.PerdEsPreC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.PerdEsPreC7Column), Value, dtBIL_006.PerdEsPreC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsPreC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsPreC7Column), dtBIL_006.PerdEsPreC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsCorC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsCorC7Column), dtBIL_006.PerdEsCorC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.PerdEsCorC7Column), Value, dtBIL_006.PerdEsCorC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsCorC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PerdEsCorC7Column), dtBIL_006.PerdEsCorC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DividendiC7Column), dtBIL_006.DividendiC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.DividendiC7Column), Value, dtBIL_006.DividendiC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DividendiC7Column), dtBIL_006.DividendiC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtiPerdEsC7Column), dtBIL_006.UtiPerdEsC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.UtiPerdEsC7Column), Value, dtBIL_006.UtiPerdEsC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtiPerdEsC7Column), dtBIL_006.UtiPerdEsC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DifferenzeC7Column), dtBIL_006.DifferenzeC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.DifferenzeC7Column), Value, dtBIL_006.DifferenzeC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.DifferenzeC7Column), dtBIL_006.DifferenzeC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AltriMoviC7Column), dtBIL_006.AltriMoviC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.AltriMoviC7Column), Value, dtBIL_006.AltriMoviC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AltriMoviC7Column), dtBIL_006.AltriMoviC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoChiuC7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoChiuC7Column), dtBIL_006.SaldoChiuC7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.SaldoChiuC7Column), Value, dtBIL_006.SaldoChiuC7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.SaldoChiuC7Column), dtBIL_006.SaldoChiuC7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on the fields are flags rather than amounts, and they have no bolNegative
        ''' overload. The types are mixed: IncludiPNCons and the Blocca fields are strings read with
        ''' GetFieldString, while the Escludi fields are Short read with GetFieldShort.
        ''' </summary>
        Public Property IncludiPNCons() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.IncludiPNConsColumn), dtBIL_006.IncludiPNConsColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.IncludiPNConsColumn), Value, dtBIL_006.IncludiPNConsColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as Short, unlike the string-typed include and lock flags. Code comparing or
        ''' copying these fields must not assume all flags share one representation.
        ''' </summary>
        Public Property EscludiDGeo() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_006.EscludiDGeoColumn), dtBIL_006.EscludiDGeoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.EscludiDGeoColumn), Value, dtBIL_006.EscludiDGeoColumn.ColumnName)
            End Set
        End Property
        
        Public Property EscludiDRetro() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_006.EscludiDRetroColumn), dtBIL_006.EscludiDRetroColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.EscludiDRetroColumn), Value, dtBIL_006.EscludiDRetroColumn.ColumnName)
            End Set
        End Property
        
        Public Property EscludiRatei() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_006.EscludiRateiColumn), dtBIL_006.EscludiRateiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.EscludiRateiColumn), Value, dtBIL_006.EscludiRateiColumn.ColumnName)
            End Set
        End Property
        
        Public Property EscludiDOltre5() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_006.EscludiDOltre5Column), dtBIL_006.EscludiDOltre5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.EscludiDOltre5Column), Value, dtBIL_006.EscludiDOltre5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This class does not interpret the text of the lock flags. Any meaning of the stored
        ''' value is decided by the code that reads them.
        ''' </summary>
        Public Property BloccaPN() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.BloccaPNColumn), dtBIL_006.BloccaPNColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.BloccaPNColumn), Value, dtBIL_006.BloccaPNColumn.ColumnName)
            End Set
        End Property
        
        Public Property BloccaPNAVII() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.BloccaPNAVIIColumn), dtBIL_006.BloccaPNAVIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.BloccaPNAVIIColumn), Value, dtBIL_006.BloccaPNAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property BloccaB() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.BloccaBColumn), dtBIL_006.BloccaBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.BloccaBColumn), Value, dtBIL_006.BloccaBColumn.ColumnName)
            End Set
        End Property
        
        Public Property BloccaC() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.BloccaCColumn), dtBIL_006.BloccaCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_006.BloccaCColumn), Value, dtBIL_006.BloccaCColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
