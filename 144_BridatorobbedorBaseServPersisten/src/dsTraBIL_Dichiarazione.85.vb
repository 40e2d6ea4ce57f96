Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' Plain read of the column. It calls GetFieldlong with False, so it always returns the
        ''' same as the overload below called with False. A write goes through this property only,
        ''' with no flag. Any handling of the sign therefore happens on reading, never on storing.
        ''' </summary>
        Public Property VersamAziC4() As Long
            Get
                ' DataRow's indexer hands over the stored Object. For an empty field that is
                ' DBNull.Value, not Nothing or zero, and GetFieldlong decides what such a field
                ' becomes as a Long. If the row is deleted, the indexer throws before GetFieldlong
                ' runs. The column name is taken from the column object rather than written out,
                ' so a renamed column stays in step here.
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC4Column), Me.dtBIL_006.VersamAziC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The first argument is the field's current content as read through the indexer,
                ' not the DataColumn. SetField is told which field to change only through the
                ' column name. Because the current value is read first, setting a figure on a
                ' deleted row throws before SetField is called, just as reading does.
                SetField(Me(Me.dtBIL_006.VersamAziC4Column), Value, Me.dtBIL_006.VersamAziC4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB tells the two properties apart by the parameter list alone. This one has no setter,
        ''' so writing with a flag does not compile. The flag goes to GetFieldlong as bridator third
        ''' argument, in place of the fixed False used above. Any call with False here can be
        ''' replaced by the plain property and gives the same result.
        ''' </summary>
        Public ReadOnly Property VersamAziC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC4Column), Me.dtBIL_006.VersamAziC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PerdEsPreC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC4Column), Me.dtBIL_006.PerdEsPreC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.PerdEsPreC4Column), Value, Me.dtBIL_006.PerdEsPreC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdEsPreC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC4Column), Me.dtBIL_006.PerdEsPreC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PerdEsCorC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC4Column), Me.dtBIL_006.PerdEsCorC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.PerdEsCorC4Column), Value, Me.dtBIL_006.PerdEsCorC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdEsCorC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC4Column), Me.dtBIL_006.PerdEsCorC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DividendiC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DividendiC4Column), Me.dtBIL_006.DividendiC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.DividendiC4Column), Value, Me.dtBIL_006.DividendiC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DividendiC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DividendiC4Column), Me.dtBIL_006.DividendiC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiPerdEsC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC4Column), Me.dtBIL_006.UtiPerdEsC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.UtiPerdEsC4Column), Value, Me.dtBIL_006.UtiPerdEsC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiPerdEsC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC4Column), Me.dtBIL_006.UtiPerdEsC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DifferenzeC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DifferenzeC4Column), Me.dtBIL_006.DifferenzeC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.DifferenzeC4Column), Value, Me.dtBIL_006.DifferenzeC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DifferenzeC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DifferenzeC4Column), Me.dtBIL_006.DifferenzeC4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriMoviC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltriMoviC4Column), Me.dtBIL_006.AltriMoviC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.AltriMoviC4Column), Value, Me.dtBIL_006.AltriMoviC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriMoviC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltriMoviC4Column), Me.dtBIL_006.AltriMoviC4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The remaining figures repeat the same get/set/flag pattern. Only the column changes. To
        ''' add a figure, copy both properties and point all three column references at the new
        ''' column. If one reference is left on the old column, the property reads one field and
        ''' writes another without any error.
        ''' </summary>
        Public Property SaldoChiuC4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC4Column), Me.dtBIL_006.SaldoChiuC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.SaldoChiuC4Column), Value, Me.dtBIL_006.SaldoChiuC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SaldoChiuC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC4Column), Me.dtBIL_006.SaldoChiuC4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Properties ending in C5 mirror the C4 names one for one. Each reads bridator own column of
        ''' the same row, so a value set on a C4 figure never shows up in the matching C5 figure.
        ''' </summary>
        Public Property SaldoIniC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoIniC5Column), Me.dtBIL_006.SaldoIniC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.SaldoIniC5Column), Value, Me.dtBIL_006.SaldoIniC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SaldoIniC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoIniC5Column), Me.dtBIL_006.SaldoIniC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AumCapSocC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AumCapSocC5Column), Me.dtBIL_006.AumCapSocC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.AumCapSocC5Column), Value, Me.dtBIL_006.AumCapSocC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AumCapSocC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AumCapSocC5Column), Me.dtBIL_006.AumCapSocC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VersamAziC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC5Column), Me.dtBIL_006.VersamAziC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.VersamAziC5Column), Value, Me.dtBIL_006.VersamAziC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VersamAziC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC5Column), Me.dtBIL_006.VersamAziC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PerdEsPreC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC5Column), Me.dtBIL_006.PerdEsPreC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.PerdEsPreC5Column), Value, Me.dtBIL_006.PerdEsPreC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdEsPreC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC5Column), Me.dtBIL_006.PerdEsPreC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PerdEsCorC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC5Column), Me.dtBIL_006.PerdEsCorC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.PerdEsCorC5Column), Value, Me.dtBIL_006.PerdEsCorC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdEsCorC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC5Column), Me.dtBIL_006.PerdEsCorC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DividendiC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DividendiC5Column), Me.dtBIL_006.DividendiC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.DividendiC5Column), Value, Me.dtBIL_006.DividendiC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DividendiC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DividendiC5Column), Me.dtBIL_006.DividendiC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiPerdEsC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC5Column), Me.dtBIL_006.UtiPerdEsC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.UtiPerdEsC5Column), Value, Me.dtBIL_006.UtiPerdEsC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiPerdEsC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC5Column), Me.dtBIL_006.UtiPerdEsC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DifferenzeC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DifferenzeC5Column), Me.dtBIL_006.DifferenzeC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.DifferenzeC5Column), Value, Me.dtBIL_006.DifferenzeC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DifferenzeC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.DifferenzeC5Column), Me.dtBIL_006.DifferenzeC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriMoviC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltriMoviC5Column), Me.dtBIL_006.AltriMoviC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.AltriMoviC5Column), Value, Me.dtBIL_006.AltriMoviC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriMoviC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltriMoviC5Column), Me.dtBIL_006.AltriMoviC5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SaldoChiuC5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC5Column), Me.dtBIL_006.SaldoChiuC5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.SaldoChiuC5Column), Value, Me.dtBIL_006.SaldoChiuC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SaldoChiuC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC5Column), Me.dtBIL_006.SaldoChiuC5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The C6 properties follow the same naming. Each suffix group has bridator own columns in the
        ''' table. The shown C6 properties are the only ones this row class declares for that
        ''' suffix.
        ''' </summary>
        Public Property SaldoIniC6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoIniC6Column), Me.dtBIL_006.SaldoIniC6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.SaldoIniC6Column), Value, Me.dtBIL_006.SaldoIniC6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SaldoIniC6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.SaldoIniC6Column), Me.dtBIL_006.SaldoIniC6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AumCapSocC6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AumCapSocC6Column), Me.dtBIL_006.AumCapSocC6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.AumCapSocC6Column), Value, Me.dtBIL_006.AumCapSocC6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AumCapSocC6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AumCapSocC6Column), Me.dtBIL_006.AumCapSocC6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VersamAziC6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC6Column), Me.dtBIL_006.VersamAziC6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.VersamAziC6Column), Value, Me.dtBIL_006.VersamAziC6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VersamAziC6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VersamAziC6Column), Me.dtBIL_006.VersamAziC6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PerdEsPreC6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC6Column), Me.dtBIL_006.PerdEsPreC6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_006.PerdEsPreC6Column), Value, Me.dtBIL_006.PerdEsPreC6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdEsPreC6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC6Column), Me.dtBIL_006.PerdEsPreC6Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
