Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount is a pair of properties over one column: this read-write property and a
        ''' read-only overload taking bolNegative. Reading this one makes the same base call as
        ''' reading the overload with False.
        ''' </summary>
        Public Property DiCuiLeasing As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.DiCuiLeasingColumn), Me.dtIMP_072.DiCuiLeasingColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' The setter takes no sign argument. Sign handling exists only on the read side,
                ' through the bolNegative overload.
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.DiCuiLeasingColumn), value, Me.dtIMP_072.DiCuiLeasingColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB tells the two properties apart by their parameter lists. This form is ReadOnly, so
        ''' writes to the column can only go through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property DiCuiLeasing(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.DiCuiLeasingColumn), Me.dtIMP_072.DiCuiLeasingColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpeseArt164 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.SpeseArt164Column), Me.dtIMP_072.SpeseArt164Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.SpeseArt164Column), value, Me.dtIMP_072.SpeseArt164Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeseArt164(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.SpeseArt164Column), Me.dtIMP_072.SpeseArt164Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreMinusv As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreMinusvColumn), Me.dtIMP_072.AltreMinusvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AltreMinusvColumn), value, Me.dtIMP_072.AltreMinusvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreMinusv(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreMinusvColumn), Me.dtIMP_072.AltreMinusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DiCuiAreaFinanz As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.DiCuiAreaFinanzColumn), Me.dtIMP_072.DiCuiAreaFinanzColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.DiCuiAreaFinanzColumn), value, Me.dtIMP_072.DiCuiAreaFinanzColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiAreaFinanz(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.DiCuiAreaFinanzColumn), Me.dtIMP_072.DiCuiAreaFinanzColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MinusvNeg As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvNegColumn), Me.dtIMP_072.MinusvNegColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.MinusvNegColumn), value, Me.dtIMP_072.MinusvNegColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property MinusvNeg(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvNegColumn), Me.dtIMP_072.MinusvNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Stored in bridator own column, not summed here. Setting any of the loss amounts above leaves
        ''' this value unchanged, so code that writes a component must also write this total if the
        ''' two are meant to agree.
        ''' </summary>
        Public Property MinusvTOT As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvTOTColumn), Me.dtIMP_072.MinusvTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.MinusvTOTColumn), value, Me.dtIMP_072.MinusvTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property MinusvTOT(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvTOTColumn), Me.dtIMP_072.MinusvTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MinusvEsenti As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvEsentiColumn), Me.dtIMP_072.MinusvEsentiColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.MinusvEsentiColumn), value, Me.dtIMP_072.MinusvEsentiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property MinusvEsenti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.MinusvEsentiColumn), Me.dtIMP_072.MinusvEsentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmNoDed102bis As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed102bisColumn), Me.dtIMP_072.AmmNoDed102bisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AmmNoDed102bisColumn), value, Me.dtIMP_072.AmmNoDed102bisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AmmNoDed102bis(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed102bisColumn), Me.dtIMP_072.AmmNoDed102bisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmNoDed_c1 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed_c1Column), Me.dtIMP_072.AmmNoDed_c1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AmmNoDed_c1Column), value, Me.dtIMP_072.AmmNoDed_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AmmNoDed_c1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed_c1Column), Me.dtIMP_072.AmmNoDed_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmNoDed104 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed104Column), Me.dtIMP_072.AmmNoDed104Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AmmNoDed104Column), value, Me.dtIMP_072.AmmNoDed104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AmmNoDed104(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDed104Column), Me.dtIMP_072.AmmNoDed104Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriAmmoInded As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltriAmmoIndedColumn), Me.dtIMP_072.AltriAmmoIndedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AltriAmmoIndedColumn), value, Me.dtIMP_072.AltriAmmoIndedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriAmmoInded(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltriAmmoIndedColumn), Me.dtIMP_072.AltriAmmoIndedColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Flags are Short and read through GetFieldShort, which takes no sign argument. They
        ''' therefore have no bolNegative overload.
        ''' </summary>
        Public Property FlagAmmInded As Short
            Get
                Return MyBase.GetFieldShort(Of Object)(MyBase.Item(Me.dtIMP_072.FlagAmmIndedColumn), Me.dtIMP_072.FlagAmmIndedColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Of Short)(MyBase.Item(Me.dtIMP_072.FlagAmmIndedColumn), value, Me.dtIMP_072.FlagAmmIndedColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like MinusvTOT, this is a stored value. It is not recomputed from AmmNoDed102bis,
        ''' AmmNoDed_c1, AmmNoDed104 or AltriAmmoInded when those are set.
        ''' </summary>
        Public Property AmmNoDedTOT As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDedTOTColumn), Me.dtIMP_072.AmmNoDedTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AmmNoDedTOTColumn), value, Me.dtIMP_072.AmmNoDedTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AmmNoDedTOT(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AmmNoDedTOTColumn), Me.dtIMP_072.AmmNoDedTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VariazExArt_c1 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c1Column), Me.dtIMP_072.VariazExArt_c1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.VariazExArt_c1Column), value, Me.dtIMP_072.VariazExArt_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VariazExArt_c1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c1Column), Me.dtIMP_072.VariazExArt_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VariazExArt_c2 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c2Column), Me.dtIMP_072.VariazExArt_c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.VariazExArt_c2Column), value, Me.dtIMP_072.VariazExArt_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VariazExArt_c2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c2Column), Me.dtIMP_072.VariazExArt_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VariazExArt_c3 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c3Column), Me.dtIMP_072.VariazExArt_c3Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.VariazExArt_c3Column), value, Me.dtIMP_072.VariazExArt_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VariazExArt_c3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_c3Column), Me.dtIMP_072.VariazExArt_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same Short pattern as FlagAmmInded. It is written with SetField(Of
        ''' Short), not the Long path used for the amounts.
        ''' </summary>
        Public Property FlagExArt118e123 As Short
            Get
                Return MyBase.GetFieldShort(Of Object)(MyBase.Item(Me.dtIMP_072.FlagExArt118e123Column), Me.dtIMP_072.FlagExArt118e123Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Of Short)(MyBase.Item(Me.dtIMP_072.FlagExArt118e123Column), value, Me.dtIMP_072.FlagExArt118e123Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Also stored on bridator own. Writing VariazExArt_c1, VariazExArt_c2 or VariazExArt_c3 does
        ''' not touch this column.
        ''' </summary>
        Public Property VariazExArt_TOT As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_TOTColumn), Me.dtIMP_072.VariazExArt_TOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.VariazExArt_TOTColumn), value, Me.dtIMP_072.VariazExArt_TOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VariazExArt_TOT(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.VariazExArt_TOTColumn), Me.dtIMP_072.VariazExArt_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RapprLimDed As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.RapprLimDedColumn), Me.dtIMP_072.RapprLimDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.RapprLimDedColumn), value, Me.dtIMP_072.RapprLimDedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RapprLimDed(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.RapprLimDedColumn), Me.dtIMP_072.RapprLimDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpesePiuEs As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.SpesePiuEsColumn), Me.dtIMP_072.SpesePiuEsColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.SpesePiuEsColumn), value, Me.dtIMP_072.SpesePiuEsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpesePiuEs(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.SpesePiuEsColumn), Me.dtIMP_072.SpesePiuEsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpSost As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreSpSostColumn), Me.dtIMP_072.AltreSpSostColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AltreSpSostColumn), value, Me.dtIMP_072.AltreSpSostColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreSpSost(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreSpSostColumn), Me.dtIMP_072.AltreSpSostColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpese As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreSpeseColumn), Me.dtIMP_072.AltreSpeseColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.AltreSpeseColumn), value, Me.dtIMP_072.AltreSpeseColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreSpese(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.AltreSpeseColumn), Me.dtIMP_072.AltreSpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column has only the plain Long accessor. Bridator reads always pass False as the sign
        ''' argument, and there is no read-only overload taking bolNegative.
        ''' </summary>
        Public Property SpeseRapp_c1 As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(Me.dtIMP_072.SpeseRapp_c1Column), Me.dtIMP_072.SpeseRapp_c1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtIMP_072.SpeseRapp_c1Column), value, Me.dtIMP_072.SpeseRapp_c1Column.ColumnName)
            End Set
        End Property

    End Class

End Class
