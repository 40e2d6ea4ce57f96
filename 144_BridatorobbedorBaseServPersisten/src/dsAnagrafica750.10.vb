Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase


#Region " Primary Keys "


#End Region

#Region " Properties "

        ''' <summary>
        '''Numero di riferimento (Hnumsez)
        ''' </summary>
        Public Property NumHSezI() As Short
            Get
                ' Indexing the row with the DataColumn object avoids a name lookup on each access.
                ' The same column must be used for the lookup, for the indexer and for the name
                ' passed on the next line. Otherwise the accessor reads one column while reporting
                ' another column's name.
                Dim __ci As System.Data.DataColumn = dt750_088.NumHSezIColumn
                ' The raw cell is handed to GetFieldShort unchanged, and it may hold DBNull. Any
                ' conversion or default for an empty cell comes from the base class, not from this
                ' property.
                Return GetFieldShort(Me(__ci), dt750_088.NumHSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Values are limited to the Short range, -32768 to 32767. A caller assigning an
                ' Integer such as 40000 fails while converting to Value, before SetField runs.
                ' Under Option Strict On that is a compile error; otherwise it is an
                ' OverflowException at run time.
                Dim __ci As System.Data.DataColumn = dt750_088.NumHSezIColumn
                ' The row is updated only if SetField takes bridator first argument ByRef. Visual Basic
                ' then passes the indexed cell as a temporary and writes it back through Me(__ci)
                ' after the call returns. Putting the cell into a local variable first, or passing
                ' a value read earlier, would drop that write-back without any error.
                SetField(Me(__ci), Value, dt750_088.NumHSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Jnumsez)
        ''' </summary>
        Public Property NumJ() As Short
            Get
                ' Every property in this region follows the same pattern, with the getter and the
                ' setter naming one and the same column. If they pointed at different columns, a
                ' written value would read back from somewhere else. When adding or renaming a
                ' property, all six column references in it have to change together.
                Dim __ci As System.Data.DataColumn = dt750_088.NumJColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumJColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The column is looked up again in the setter instead of being kept in a field.
                ' Getter and setter therefore hold no state between calls, and each access uses
                ' the column object the table exposes at that moment.
                Dim __ci As System.Data.DataColumn = dt750_088.NumJColumn
                SetField(Me(__ci), Value, dt750_088.NumJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Jnumsezi)
        ''' </summary>
        Public Property NumJSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumJSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumJSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumJSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumJSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Lnumsez)
        ''' </summary>
        Public Property NumL() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumLColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumLColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumLColumn
                SetField(Me(__ci), Value, dt750_088.NumLColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (L1numsez)
        ''' </summary>
        Public Property NumL1() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumL1Column
                Return GetFieldShort(Me(__ci), dt750_088.NumL1Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumL1Column
                SetField(Me(__ci), Value, dt750_088.NumL1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (L2numsez)
        ''' </summary>
        Public Property NumL2() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumL2Column
                Return GetFieldShort(Me(__ci), dt750_088.NumL2Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumL2Column
                SetField(Me(__ci), Value, dt750_088.NumL2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Mnumsez)
        ''' </summary>
        Public Property NumM() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMColumn
                SetField(Me(__ci), Value, dt750_088.NumMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I
        ''' </summary>
        Public Property NumMSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RW (Mnumsez)
        ''' </summary>
        Public Property NumMSezII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Mnumsez)
        ''' </summary>
        Public Property NumMSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione IV (Mnumsez)
        ''' </summary>
        Public Property NumMSezIV() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIVColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIVColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione V (Mnumsez)
        ''' </summary>
        Public Property NumMSezV() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VII (Mnumsez)
        ''' </summary>
        Public Property NumMSezVII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezVIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezVIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsez)
        ''' </summary>
        Public Property NumO() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOColumn
                SetField(Me(__ci), Value, dt750_088.NumOColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsezi)
        ''' </summary>
        Public Property NumOSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumOSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsezii)
        ''' </summary>
        Public Property NumOSezII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOSezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIIColumn
                SetField(Me(__ci), Value, dt750_088.NumOSezIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Pnumsez)
        ''' </summary>
        Public Property NumP() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumPColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumPColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumPColumn
                SetField(Me(__ci), Value, dt750_088.NumPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Qnumsez)
        ''' </summary>
        Public Property NumQ() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQColumn
                SetField(Me(__ci), Value, dt750_088.NumQColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Qnumsez)
        ''' </summary>
        Public Property NumQSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VI o VI-B (Qnumsez)
        ''' </summary>
        Public Property NumQSezVIB() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezVIBColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezVIBColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezVIBColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezVIBColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezioni XIX (Qnumsez)
        ''' </summary>
        Public Property NumQSezXIX() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezXIXColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezXIXColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezXIXColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezXIXColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Snumsez)
        ''' </summary>
        Public Property NumS() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumSColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumSColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumSColumn
                SetField(Me(__ci), Value, dt750_088.NumSColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I (Sesnu_F)
        ''' </summary>
        Public Property NumS_F() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_FColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_FColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_FColumn
                SetField(Me(__ci), Value, dt750_088.NumS_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione II (Sesnu_G)
        ''' </summary>
        Public Property NumS_G() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_GColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_GColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_GColumn
                SetField(Me(__ci), Value, dt750_088.NumS_GColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RT (Sesnu_N)
        ''' </summary>
        Public Property NumS_N() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_NColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_NColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_NColumn
                SetField(Me(__ci), Value, dt750_088.NumS_NColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo S41
        ''' </summary>
        Public Property NumS_RighiS41() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS41Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS41Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS41Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS41Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Filler
        ''' </summary>
        Public Property Filler01() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.Filler01Column
                Return GetFieldShort(Me(__ci), dt750_088.Filler01Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.Filler01Column
                SetField(Me(__ci), Value, dt750_088.Filler01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RAI
        ''' </summary>
        Public Property NumS_RighiRAI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiRAIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiRAIColumn
                SetField(Me(__ci), Value, dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (S4start-01)
        ''' </summary>
        Public Property NumS_RighiS401() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS401Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS401Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS401Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS401Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (S4start-02)
        ''' </summary>
        Public Property NumS_RighiS402() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS402Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS402Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS402Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS402Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Tnumsez)
        ''' </summary>
        Public Property NumT() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTColumn
                SetField(Me(__ci), Value, dt750_088.NumTColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Tnumsez)
        ''' </summary>
        Public Property NumTSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione Particolari Esclusioni (Tnumsez)
        ''' </summary>
        Public Property NumTSezPart() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezPartColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezPartColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezPartColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezPartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VIII (Tnumsez)
        ''' </summary>
        Public Property NumTSezVIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezVIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezVIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezVIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezVIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Unumsez)
        ''' </summary>
        Public Property NumU() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUColumn
                SetField(Me(__ci), Value, dt750_088.NumUColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I (Unumsez)
        ''' </summary>
        Public Property NumUSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumUSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione IIIA (Unumsez)
        ''' </summary>
        Public Property NumUSezIIIA() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIIIAColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUSezIIIAColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIIIAColumn
                SetField(Me(__ci), Value, dt750_088.NumUSezIIIAColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
