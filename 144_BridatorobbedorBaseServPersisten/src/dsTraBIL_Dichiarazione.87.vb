Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Lock marker stored as text. BloccaDebAss, BloccaFinSoc and BloccaE follow one
        ''' pattern and differ only in the column they touch.
        ''' </summary>
        Public Property BloccaDebAss() As String
            Get
                ' The column and the name passed with it come from the same column object, so
                ' the two arguments cannot drift apart if the column is renamed in the table.
                Return Me.GetFieldString(Me(Me.dtBIL_006.BloccaDebAssColumn), Me.dtBIL_006.BloccaDebAssColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.BloccaDebAssColumn), value, Me.dtBIL_006.BloccaDebAssColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaFinSoc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.BloccaFinSocColumn), Me.dtBIL_006.BloccaFinSocColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.BloccaFinSocColumn), value, Me.dtBIL_006.BloccaFinSocColumn.ColumnName)
            End Set
        End Property

        Public Property BloccaE() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.BloccaEColumn), Me.dtBIL_006.BloccaEColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.BloccaEColumn), value, Me.dtBIL_006.BloccaEColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amount held as a 64-bit Long. This getter always passes False as the sign option, so
        ''' Q_AIXCop and Q_AIXCop(False) return the same value.
        ''' </summary>
        Public Property Q_AIXCop() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AIXCopColumn), Me.dtBIL_006.Q_AIXCopColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign option. Reading with the option set to True and
                ' writing the result back does not pass through the same sign handling in
                ' reverse.
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_AIXCopColumn), value, Me.dtBIL_006.Q_AIXCopColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload on the same column as the property above, with the sign option
        ''' chosen by the caller. VB tells the two apart only by the argument, so removing the
        ''' parameterless form turns every plain read into a compile error.
        ''' </summary>
        Public ReadOnly Property Q_AIXCop(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AIXCopColumn), Me.dtBIL_006.Q_AIXCopColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair as Q_AIXCop: a read/write property that reads with False, plus a read-only
        ''' overload that takes the sign option. AIXCopAltreDest, AIXCopIncre, AIXCopDecre and
        ''' AIXCopRicla repeat this shape on their own columns.
        ''' </summary>
        Public Property AIXCopAttr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopAttrColumn), Me.dtBIL_006.AIXCopAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXCopAttrColumn), value, Me.dtBIL_006.AIXCopAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXCopAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopAttrColumn), Me.dtBIL_006.AIXCopAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXCopAltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopAltreDestColumn), Me.dtBIL_006.AIXCopAltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXCopAltreDestColumn), value, Me.dtBIL_006.AIXCopAltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXCopAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopAltreDestColumn), Me.dtBIL_006.AIXCopAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXCopIncre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopIncreColumn), Me.dtBIL_006.AIXCopIncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXCopIncreColumn), value, Me.dtBIL_006.AIXCopIncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXCopIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopIncreColumn), Me.dtBIL_006.AIXCopIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXCopDecre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopDecreColumn), Me.dtBIL_006.AIXCopDecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXCopDecreColumn), value, Me.dtBIL_006.AIXCopDecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXCopDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopDecreColumn), Me.dtBIL_006.AIXCopDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXCopRicla() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopRiclaColumn), Me.dtBIL_006.AIXCopRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXCopRiclaColumn), value, Me.dtBIL_006.AIXCopRiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXCopRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopRiclaColumn), Me.dtBIL_006.AIXCopRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AVIII_Utili and AVIII_Perdite are two separate columns, each with bridator own sign
        ''' overload. Nothing here nets one against the other or keeps only one of them
        ''' non-zero.
        ''' </summary>
        Public Property AVIII_Utili() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIII_UtiliColumn), Me.dtBIL_006.AVIII_UtiliColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AVIII_UtiliColumn), value, Me.dtBIL_006.AVIII_UtiliColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVIII_Utili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIII_UtiliColumn), Me.dtBIL_006.AVIII_UtiliColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVIII_Perdite() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIII_PerditeColumn), Me.dtBIL_006.AVIII_PerditeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AVIII_PerditeColumn), value, Me.dtBIL_006.AVIII_PerditeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVIII_Perdite(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIII_PerditeColumn), Me.dtBIL_006.AVIII_PerditeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Flags are Short, not Boolean, so the type allows any value from -32768 to 32767 and
        ''' does not limit them to two states. EntroD, OltreD, EntroDAbb, OltreDAbb, D and
        ''' AIXEse use the same pattern.
        ''' </summary>
        Public Property EntroD_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.EntroD_FlagColumn), Me.dtBIL_006.EntroD_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.EntroD_FlagColumn), value, Me.dtBIL_006.EntroD_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property OltreD_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.OltreD_FlagColumn), Me.dtBIL_006.OltreD_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.OltreD_FlagColumn), value, Me.dtBIL_006.OltreD_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property EntroDAbb_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.EntroDAbb_FlagColumn), Me.dtBIL_006.EntroDAbb_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.EntroDAbb_FlagColumn), value, Me.dtBIL_006.EntroDAbb_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property OltreDAbb_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.OltreDAbb_FlagColumn), Me.dtBIL_006.OltreDAbb_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.OltreDAbb_FlagColumn), value, Me.dtBIL_006.OltreDAbb_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property D_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.D_FlagColumn), Me.dtBIL_006.D_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.D_FlagColumn), value, Me.dtBIL_006.D_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property AIXEse_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.AIXEse_FlagColumn), Me.dtBIL_006.AIXEse_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.AIXEse_FlagColumn), value, Me.dtBIL_006.AIXEse_FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The trailing capital G matches UtileTerzi_FlaGColumn. VB name lookup ignores case,
        ''' so callers can write this name in any case and still bind to this property.
        ''' </summary>
        Public Property UtileTerzi_FlaG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.UtileTerzi_FlaGColumn), Me.dtBIL_006.UtileTerzi_FlaGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_006.UtileTerzi_FlaGColumn), value, Me.dtBIL_006.UtileTerzi_FlaGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotDettOrigUti and Q_TotDettOrigUti are independent columns. Setting one does not
        ''' update the other, so any total between them is maintained by the caller.
        ''' </summary>
        Public Property TotDettOrigUti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotDettOrigUtiColumn), Me.dtBIL_006.TotDettOrigUtiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.TotDettOrigUtiColumn), value, Me.dtBIL_006.TotDettOrigUtiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotDettOrigUti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotDettOrigUtiColumn), Me.dtBIL_006.TotDettOrigUtiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_TotDettOrigUti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_TotDettOrigUtiColumn), Me.dtBIL_006.Q_TotDettOrigUtiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_TotDettOrigUtiColumn), value, Me.dtBIL_006.Q_TotDettOrigUtiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_TotDettOrigUti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_TotDettOrigUtiColumn), Me.dtBIL_006.Q_TotDettOrigUtiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is stored as text and is not converted to a number here, so leading zeros
        ''' and any non-digit characters are kept as written.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.Sys_NumArcColumn), Me.dtBIL_006.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.Sys_NumArcColumn), value, Me.dtBIL_006.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity and Sys_NumDic are 32-bit Integer values read through GetFieldInt,
        ''' unlike the Long amounts. A value above 2,147,483,647 cannot be passed to these
        ''' setters.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_006.Sys_IdentityColumn), Me.dtBIL_006.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Of Integer)(Me(Me.dtBIL_006.Sys_IdentityColumn), value, Me.dtBIL_006.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_006.Sys_NumDicColumn), Me.dtBIL_006.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Of Integer)(Me(Me.dtBIL_006.Sys_NumDicColumn), value, Me.dtBIL_006.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' FondiGius and AltriFondiGius are separate Long columns with the usual pair of a
        ''' plain read that passes False and a read-only sign overload.
        ''' </summary>
        Public Property FondiGius() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.FondiGiusColumn), Me.dtBIL_006.FondiGiusColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.FondiGiusColumn), value, Me.dtBIL_006.FondiGiusColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FondiGius(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.FondiGiusColumn), Me.dtBIL_006.FondiGiusColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriFondiGius() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriFondiGiusColumn), Me.dtBIL_006.AltriFondiGiusColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AltriFondiGiusColumn), value, Me.dtBIL_006.AltriFondiGiusColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriFondiGius(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriFondiGiusColumn), Me.dtBIL_006.AltriFondiGiusColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EditCampiPN and EditCampiPNAVII are plain strings passed through unchanged. Any
        ''' structure inside them is interpreted elsewhere, not by this row.
        ''' </summary>
        Public Property EditCampiPN() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.EditCampiPNColumn), Me.dtBIL_006.EditCampiPNColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.EditCampiPNColumn), value, Me.dtBIL_006.EditCampiPNColumn.ColumnName)
            End Set
        End Property

        Public Property EditCampiPNAVII() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.EditCampiPNAVIIColumn), Me.dtBIL_006.EditCampiPNAVIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.EditCampiPNAVIIColumn), value, Me.dtBIL_006.EditCampiPNAVIIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
