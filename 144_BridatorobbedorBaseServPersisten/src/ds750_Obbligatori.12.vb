Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region " Campi "

#End Region

#Region " Proprieta' "

        ''' <summary>
        ''' Each Long column has two readers. The parameterless property always passes False to
        ''' GetFieldlong. The read-only overload with bolNegative passes the caller's choice
        ''' instead. Both read the same column, and the overload has no setter, so writes go only
        ''' through the parameterless property. The same pattern repeats for every Long column
        ''' below.
        ''' </summary>
        Public Property S41TotRit() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), dt750_027.S41TotRitColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S41TotRitColumn), value, dt750_027.S41TotRitColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This gives the same column as S41TotRit(), with the caller choosing the bolNegative
        ''' argument. S41TotRit(False) and S41TotRit() make the identical call.
        ''' </summary>
        Public ReadOnly Property S41TotRit(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), dt750_027.S41TotRitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCredDaRest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), dt750_027.DedAceCredDaRestColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCredDaRestColumn), value, dt750_027.DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCredDaRest(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), dt750_027.DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceSpettante() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), dt750_027.DedAceSpettanteColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceSpettanteColumn), value, dt750_027.DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceSpettante(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), dt750_027.DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResDichOld() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), dt750_027.DedAceResDichOldColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResDichOldColumn), value, dt750_027.DedAceResDichOldColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResDichOld(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), dt750_027.DedAceResDichOldColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short columns are read with GetFieldShort, which takes no bolNegative argument. For that
        ''' reason there is no negative-read overload for this flag or for the other Short columns.
        ''' </summary>
        Public Property DedAceResPrecDich_F() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.DedAceResPrecDich_FColumn), dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.DedAceResPrecDich_FColumn), value, dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DedAceResPrecDich is the amount column. DedAceResPrecDich_F above is a separate Short
        ''' column read and written on bridator own, and neither setter changes the other.
        ''' </summary>
        Public Property DedAceResPrecDich() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), dt750_027.DedAceResPrecDichColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResPrecDichColumn), value, dt750_027.DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResPrecDich(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), dt750_027.DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRicevuto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), dt750_027.DedAceRicevutoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRicevutoColumn), value, dt750_027.DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRicevuto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), dt750_027.DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCompensato() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), dt750_027.DedAceCompensatoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCompensatoColumn), value, dt750_027.DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCompensato(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), dt750_027.DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceAttribuito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), dt750_027.DedAceAttribuitoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceAttribuitoColumn), value, dt750_027.DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceAttribuito(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), dt750_027.DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCeduto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), dt750_027.DedAceCedutoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCedutoColumn), value, dt750_027.DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCeduto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), dt750_027.DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRimborso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), dt750_027.DedAceRimborsoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRimborsoColumn), value, dt750_027.DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRimborso(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), dt750_027.DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceTraspCons() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), dt750_027.DedAceTraspConsColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceTraspConsColumn), value, dt750_027.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceTraspCons(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), dt750_027.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResiduo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), dt750_027.DedAceResiduoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResiduoColumn), value, dt750_027.DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResiduo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), dt750_027.DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRiversato() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), dt750_027.DedAceRiversatoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRiversatoColumn), value, dt750_027.DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRiversato(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), dt750_027.DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), dt750_027.S45IncrColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45IncrColumn), value, dt750_027.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), dt750_027.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), dt750_027.S45DecrColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45DecrColumn), value, dt750_027.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), dt750_027.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RidColumn), dt750_027.S45RidColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45RidColumn), value, dt750_027.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RidColumn), dt750_027.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), dt750_027.S45DiffColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45DiffColumn), value, dt750_027.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), dt750_027.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only setter in the row that checks bridator value. The accepted set is fixed to 0
        ''' and 1 by the literal in the check below.
        ''' </summary>
        Public Property S45PatrNettoCalc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45PatrNettoCalcColumn), dt750_027.S45PatrNettoCalcColumn.ColumnName)
            End Get

            Set(value As Short)
                ' The test is a substring match against the text "0|1", not a split list. For a
                ' Short only 0 and 1 pass: other results of ToString, such as "10" or "-1", never
                ' occur inside that text. If codes of two or more digits are added, their single
                ' digits also start to pass. For example, "0|12" would accept 1 and 2 as well as 0
                ' and 12.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A refused value is reported in a modal message box and nothing is written.
                    ' The column keeps bridator previous value and no exception reaches the caller, so
                    ' code that sets this property cannot tell from the call alone whether the
                    ' write happened.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S45PatrNettoCalc della tabella 750_027", value.ToString()))
                Else
                    ' Only values that passed the 0/1 test above reach the row.
                    Me.SetField(Me(Me.dt750_027.S45PatrNettoCalcColumn), value, dt750_027.S45PatrNettoCalcColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), dt750_027.S45PatrNettoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45PatrNettoColumn), value, dt750_027.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), dt750_027.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Any Short is written here as given. Unlike S45PatrNettoCalc, this setter applies no
        ''' check.
        ''' </summary>
        Public Property S45Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45FlagColumn), dt750_027.S45FlagColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.S45FlagColumn), value, dt750_027.S45FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Any Short is written here as given, with no range check in this setter.
        ''' </summary>
        Public Property S45GG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45GGColumn), dt750_027.S45GGColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.S45GGColumn), value, dt750_027.S45GGColumn.ColumnName)
            End Set
        End Property

        Public Property S45MinImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), dt750_027.S45MinImpColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45MinImpColumn), value, dt750_027.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), dt750_027.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' S45Rend has only the parameterless property. Callers needing the bolNegative read for
        ''' this column have no overload to use.
        ''' </summary>
        Public Property S45Rend() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RendColumn), dt750_027.S45RendColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45RendColumn), value, dt750_027.S45RendColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
