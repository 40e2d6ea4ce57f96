Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The column type is Long, so amounts hold no fractional part once they reach this row;
        ''' they must already be whole units. Reads through this form always pass False to
        ''' GetFieldlong.
        ''' </summary>
        Public Property Q_ValFinBI2Dett() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_ValFinBI2DettColumn), dtBIL_005.Q_ValFinBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.Q_ValFinBI2DettColumn), value, dtBIL_005.Q_ValFinBI2DettColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload forwards bolNegative to GetFieldlong. The parameterless property
        ''' above makes the same read with False. With no setter here, the flag only changes how the
        ''' stored value is read back, never what is stored. Writes must use the parameterless form,
        ''' e.g. row.Q_ValFinBI2Dett = 500, and both forms then read that same column.
        ''' </summary>
        Public ReadOnly Property Q_ValFinBI2Dett(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_ValFinBI2DettColumn), dtBIL_005.Q_ValFinBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This value is stored and returned as a String through GetFieldString, not as a Boolean,
        ''' so callers compare bridator text.
        ''' </summary>
        Public Property [IncludiBI2Dett]() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IncludiBI2DettColumn), dtBIL_005.IncludiBI2DettColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_005.IncludiBI2DettColumn), value, dtBIL_005.IncludiBI2DettColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CommentoBI, CommentoImmoImm, IntroImmoMat and IntroBII all pass straight through
        ''' GetFieldString and SetField. This row applies no length or content check of bridator own.
        ''' </summary>
        Public Property [CommentoBI]() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoBIColumn), dtBIL_005.CommentoBIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_005.CommentoBIColumn), value, dtBIL_005.CommentoBIColumn.ColumnName)
            End Set
        End Property

        Public Property [CommentoImmoImm]() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoImmoImmColumn), dtBIL_005.CommentoImmoImmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_005.CommentoImmoImmColumn), value, dtBIL_005.CommentoImmoImmColumn.ColumnName)
            End Set
        End Property

        Public Property [IntroImmoMat]() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IntroImmoMatColumn), dtBIL_005.IntroImmoMatColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_005.IntroImmoMatColumn), value, dtBIL_005.IntroImmoMatColumn.ColumnName)
            End Set
        End Property

        Public Property [IntroBII]() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IntroBIIColumn), dtBIL_005.IntroBIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_005.IntroBIIColumn), value, dtBIL_005.IntroBIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here on, each figure has two members of the same name: a read-write property that
        ''' reads with False and a read-only overload that takes bolNegative. Adding a column means
        ''' adding both. Each must use the same ...Column object in the getter, the setter and the
        ''' ColumnName argument, or GetFieldlong and SetField would be handed a column and a name
        ''' that disagree.
        ''' </summary>
        Public Property BII1() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1Column), dtBIL_005.BII1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1Column), value, dtBIL_005.BII1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' BII1(flag) binds to this overload by argument count. Plain BII1 binds to the read-write
        ''' property above, which is the only one that accepts assignment.
        ''' </summary>
        Public ReadOnly Property BII1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1Column), dtBIL_005.BII1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BII1() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII1Column), dtBIL_005.Q_BII1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.Q_BII1Column), value, dtBIL_005.Q_BII1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Q_BII1 and BII1 are separate columns; reading or writing one never touches the other.
        ''' </summary>
        Public ReadOnly Property Q_BII1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII1Column), dtBIL_005.Q_BII1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Incre]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1IncreColumn), dtBIL_005.BII1IncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1IncreColumn), value, dtBIL_005.BII1IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Incre](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1IncreColumn), dtBIL_005.BII1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Ricla]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RiclaColumn), dtBIL_005.BII1RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1RiclaColumn), value, dtBIL_005.BII1RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Ricla](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RiclaColumn), dtBIL_005.BII1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Decre]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1DecreColumn), dtBIL_005.BII1DecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1DecreColumn), value, dtBIL_005.BII1DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Decre](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1DecreColumn), dtBIL_005.BII1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Rival]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalColumn), dtBIL_005.BII1RivalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1RivalColumn), value, dtBIL_005.BII1RivalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Rival](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalColumn), dtBIL_005.BII1RivalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Ammo]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AmmoColumn), dtBIL_005.BII1AmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1AmmoColumn), value, dtBIL_005.BII1AmmoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Ammo](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AmmoColumn), dtBIL_005.BII1AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1UtiFndAmmo]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1UtiFndAmmoColumn), dtBIL_005.BII1UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1UtiFndAmmoColumn), value, dtBIL_005.BII1UtiFndAmmoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1UtiFndAmmo](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1UtiFndAmmoColumn), dtBIL_005.BII1UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1UtiFndSval]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1UtiFndSvalColumn), dtBIL_005.BII1UtiFndSvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1UtiFndSvalColumn), value, dtBIL_005.BII1UtiFndSvalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1UtiFndSval](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1UtiFndSvalColumn), dtBIL_005.BII1UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1Sval]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1SvalColumn), dtBIL_005.BII1SvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1SvalColumn), value, dtBIL_005.BII1SvalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Sval](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1SvalColumn), dtBIL_005.BII1SvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1AltreVar]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AltreVarColumn), dtBIL_005.BII1AltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1AltreVarColumn), value, dtBIL_005.BII1AltreVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1AltreVar](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AltreVarColumn), dtBIL_005.BII1AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BII1TotVar is bridator own column, written independently. Nothing in this row recomputes it
        ''' from BII1Incre, BII1Decre, BII1Ricla, BII1Rival, BII1AltreVar or the other movements, so
        ''' callers must keep it consistent with them.
        ''' </summary>
        Public Property [BII1TotVar]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1TotVarColumn), dtBIL_005.BII1TotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1TotVarColumn), value, dtBIL_005.BII1TotVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1TotVar](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1TotVarColumn), dtBIL_005.BII1TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BII1Costo is held apart from BII1RivalTot, BII1AmmoTot and BII1SvalTot. No net value is
        ''' computed from them in this row.
        ''' </summary>
        Public Property [BII1Costo]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1CostoColumn), dtBIL_005.BII1CostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1CostoColumn), value, dtBIL_005.BII1CostoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1Costo](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1CostoColumn), dtBIL_005.BII1CostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BII1RivalTot is stored exactly as written. This row does not add BII1RivalLegge and
        ''' BII1RivalEconomica into it.
        ''' </summary>
        Public Property [BII1RivalTot]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalTotColumn), dtBIL_005.BII1RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1RivalTotColumn), value, dtBIL_005.BII1RivalTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1RivalTot](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalTotColumn), dtBIL_005.BII1RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1RivalLegge]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalLeggeColumn), dtBIL_005.BII1RivalLeggeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1RivalLeggeColumn), value, dtBIL_005.BII1RivalLeggeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1RivalLegge](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalLeggeColumn), dtBIL_005.BII1RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [BII1RivalEconomica]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalEconomicaColumn), dtBIL_005.BII1RivalEconomicaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1RivalEconomicaColumn), value, dtBIL_005.BII1RivalEconomicaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1RivalEconomica](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1RivalEconomicaColumn), dtBIL_005.BII1RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BII1AmmoTot is stored exactly as written and is not derived from BII1Ammo or
        ''' BII1UtiFndAmmo here. A change to one of those leaves this total unchanged until a caller
        ''' sets it.
        ''' </summary>
        Public Property [BII1AmmoTot]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AmmoTotColumn), dtBIL_005.BII1AmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1AmmoTotColumn), value, dtBIL_005.BII1AmmoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [BII1AmmoTot](bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1AmmoTotColumn), dtBIL_005.BII1AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the figures above, BII1SvalTot has only this read-write form, and bridator reads
        ''' always pass False to GetFieldlong.
        ''' </summary>
        Public Property [BII1SvalTot]() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1SvalTotColumn), dtBIL_005.BII1SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII1SvalTotColumn), value, dtBIL_005.BII1SvalTotColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
