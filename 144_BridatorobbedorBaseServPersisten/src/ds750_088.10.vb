Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Plain accessors like this one hand the current cell and the column name to the
        ''' DataRowBase helpers and accept any value of the declared type. Only
        ''' Calcolo_FRedditi, Calcolo_FIrap, StaSoloCol and Infedele check the value before
        ''' writing.
        ''' </summary>
        Public Property NumS_ZES As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumS_ZESColumn), dt750_088.NumS_ZESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumS_ZESColumn), value, dt750_088.NumS_ZESColumn.ColumnName)
            End Set
        End Property

        Public Property ImpTelem As String
            Get
                Return GetFieldString(Me(dt750_088.ImpTelemColumn), dt750_088.ImpTelemColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.ImpTelemColumn), value, dt750_088.ImpTelemColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiChiusa As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiChiusaColumn), dt750_088.DichStudiChiusaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiChiusaColumn), value, dt750_088.DichStudiChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiAnamalia As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiAnamaliaColumn), dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiAnamaliaColumn), value, dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiStampata As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiStampataColumn), dt750_088.DichStudiStampataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiStampataColumn), value, dt750_088.DichStudiStampataColumn.ColumnName)
            End Set
        End Property

        Public Property Old_CompTR As String
            Get
                Return GetFieldString(Me(dt750_088.Old_CompTRColumn), dt750_088.Old_CompTRColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.Old_CompTRColumn), value, dt750_088.Old_CompTRColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo_FRedditi As Int16
            Get
                Return GetFieldShort(Me(dt750_088.Calcolo_FRedditiColumn), dt750_088.Calcolo_FRedditiColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' The allowed list is matched as a substring of the value's decimal text, so
                ' only 0 and 1 pass here. An Int16 string never contains "|", so 10 ("10") or
                ' -1 ("-1") is rejected rather than matched in part. A multi-digit entry would
                ' also admit bridator single-digit pieces: "0|15" would let 1 and 5 through.
                If Not "0|1".Contains(value.ToString) Then
                    ' An invalid value is not written and no exception is raised. The column
                    ' keeps bridator previous value, and the only signal is this modal message box,
                    ' which waits for the user to close it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FRedditi della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.Calcolo_FRedditiColumn), value, dt750_088.Calcolo_FRedditiColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Calcolo_FIrap As Int16
            Get
                Return GetFieldShort(Me(dt750_088.Calcolo_FIrapColumn), dt750_088.Calcolo_FIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same substring rule as Calcolo_FRedditi: only 0 and 1 are stored, and
                ' anything else leaves the column unchanged after the warning.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FIrap della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.Calcolo_FIrapColumn), value, dt750_088.Calcolo_FIrapColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' No range check on this count: any Int16, zero or negative included, is stored as
        ''' given.
        ''' </summary>
        Public Property NumOPSezI As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumOPSezIColumn), dt750_088.NumOPSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumOPSezIColumn), value, dt750_088.NumOPSezIColumn.ColumnName)
            End Set
        End Property

        Public Property StaSoloCol As Int16
            Get
                Return GetFieldShort(Me(dt750_088.StaSoloColColumn), dt750_088.StaSoloColColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same substring rule as Calcolo_FRedditi: only 0 and 1 are stored, and
                ' anything else leaves the column unchanged after the warning.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StaSoloCol della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.StaSoloColColumn), value, dt750_088.StaSoloColColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DicCompilata As String
            Get
                Return GetFieldString(Me(dt750_088.DicCompilataColumn), dt750_088.DicCompilataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DicCompilataColumn), value, dt750_088.DicCompilataColumn.ColumnName)
            End Set
        End Property

        Public Property DicCompilata_Irap As String
            Get
                Return GetFieldString(Me(dt750_088.DicCompilata_IrapColumn), dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DicCompilata_IrapColumn), value, dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Set
        End Property

        Public Property DatPresDichIntRed As String
            Get
                Return GetFieldString(Me(dt750_088.DatPresDichIntRedColumn), dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DatPresDichIntRedColumn), value, dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Set
        End Property

        Public Property StabOrg As String
            Get
                Return GetFieldString(Me(dt750_088.StabOrgColumn), dt750_088.StabOrgColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.StabOrgColumn), value, dt750_088.StabOrgColumn.ColumnName)
            End Set
        End Property

        Public Property NumModSocAgr As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumModSocAgrColumn), dt750_088.NumModSocAgrColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumModSocAgrColumn), value, dt750_088.NumModSocAgrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int64 counters go through GetFieldlong and SetField(Of Long), while the Int16 flags
        ''' and counts use GetFieldShort and SetField(Of Short). The type argument must match
        ''' the property type when adding a column.
        ''' </summary>
        Public Property NumIns_RH As Int64
            Get
                ' The plain getter always passes False as the third argument. Only the
                ' overload below lets a caller pass True.
                Return GetFieldlong(Me(dt750_088.NumIns_RHColumn), dt750_088.NumIns_RHColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RHColumn), value, dt750_088.NumIns_RHColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload sharing the name of NumIns_RH. VB picks by argument count, so
        ''' NumIns_RH with no argument is the read/write property and NumIns_RH(x) is this one.
        ''' NumIns_RH(False) returns the same as the plain getter.
        ''' </summary>
        Public ReadOnly Property NumIns_RH(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RHColumn), dt750_088.NumIns_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RL As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RLColumn), dt750_088.NumIns_RLColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RLColumn), value, dt750_088.NumIns_RLColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RL(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RLColumn), dt750_088.NumIns_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezI As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIColumn), dt750_088.NumIns_RMSezIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIColumn), value, dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIColumn), dt750_088.NumIns_RMSezIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIColumn), dt750_088.NumIns_RMSezIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIIColumn), value, dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIColumn), dt750_088.NumIns_RMSezIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezIII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIIColumn), dt750_088.NumIns_RMSezIIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIIIColumn), value, dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezIII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIIColumn), dt750_088.NumIns_RMSezIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezIV As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIVColumn), dt750_088.NumIns_RMSezIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIVColumn), value, dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezIV(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIVColumn), dt750_088.NumIns_RMSezIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezV As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVColumn), dt750_088.NumIns_RMSezVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVColumn), value, dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezV(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVColumn), dt750_088.NumIns_RMSezVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezVI As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIColumn), dt750_088.NumIns_RMSezVIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVIColumn), value, dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezVI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIColumn), dt750_088.NumIns_RMSezVIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezVII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIIColumn), dt750_088.NumIns_RMSezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVIIColumn), value, dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezVII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIIColumn), dt750_088.NumIns_RMSezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' No range check on this count: any Int16 is stored as given.
        ''' </summary>
        Public Property NumX As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumXColumn), dt750_088.NumXColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumXColumn), value, dt750_088.NumXColumn.ColumnName)
            End Set
        End Property

        Public Property NumRighiXSezII As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumRighiXSezIIColumn), dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumRighiXSezIIColumn), value, dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Set
        End Property

        Public Property NumRighiXSezIV As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumRighiXSezIVColumn), dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumRighiXSezIVColumn), value, dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Infedele accepts four codes instead of the two used by the other checked flags, so
        ''' bridator list must not be copied from them.
        ''' </summary>
        Public Property Infedele As Int16
            Get
                Return GetFieldShort(Me(dt750_088.InfedeleColumn), dt750_088.InfedeleColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Four allowed codes, 0 to 3. For example, 4 or 23 produces text not found in
                ' "0|1|2|3" and is rejected, leaving the column unchanged.
                If Not "0|1|2|3".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.InfedeleColumn), value, dt750_088.InfedeleColumn.ColumnName)
                End If
            End Set
        End Property

    End Class

End Class
