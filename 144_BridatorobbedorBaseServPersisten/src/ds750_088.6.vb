Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' All the Comp*_F properties follow one pattern. The getter hands the current cell and the
        ''' column name to GetFieldString, and the setter hands the current cell, the new value and
        ''' the column name to SetField. A new property has to take the cell and the name from the
        ''' same column, or the helper receives a value and a name that disagree.
        ''' </summary>
        Public Property CompE_F() As String
            Get
                ' Me(column) reads the row's default version before the helper runs. On a row that
                ' has been Deleted, this line throws DeletedRowInaccessibleException instead of
                ' returning a value.
                Return Me.GetFieldString(Me(dt750_088.CompE_FColumn), dt750_088.CompE_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter also reads the current cell before calling SetField. Assigning on a
                ' Deleted row therefore fails with the same exception before SetField is reached,
                ' and nothing is written.
                Me.SetField(Me(dt750_088.CompE_FColumn), value, dt750_088.CompE_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompF_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompF_FColumn), dt750_088.CompF_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompF_FColumn), value, dt750_088.CompF_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompFC_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompFC_FColumn), dt750_088.CompFC_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompFC_FColumn), value, dt750_088.CompFC_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompOP_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompOP_FColumn), dt750_088.CompOP_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompOP_FColumn), value, dt750_088.CompOP_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompG_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompG_FColumn), dt750_088.CompG_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompG_FColumn), value, dt750_088.CompG_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompTR_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompTR_FColumn), dt750_088.CompTR_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompTR_FColumn), value, dt750_088.CompTR_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompH_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompH_FColumn), dt750_088.CompH_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompH_FColumn), value, dt750_088.CompH_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompJ_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompJ_FColumn), dt750_088.CompJ_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompJ_FColumn), value, dt750_088.CompJ_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompL_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompL_FColumn), dt750_088.CompL_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompL_FColumn), value, dt750_088.CompL_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompM_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompM_FColumn), dt750_088.CompM_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompM_FColumn), value, dt750_088.CompM_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompN_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompN_FColumn), dt750_088.CompN_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompN_FColumn), value, dt750_088.CompN_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompO_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompO_FColumn), dt750_088.CompO_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompO_FColumn), value, dt750_088.CompO_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompP_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompP_FColumn), dt750_088.CompP_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompP_FColumn), value, dt750_088.CompP_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompQ_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompQ_FColumn), dt750_088.CompQ_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompQ_FColumn), value, dt750_088.CompQ_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompS_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompS_FColumn), dt750_088.CompS_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompS_FColumn), value, dt750_088.CompS_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompT_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompT_FColumn), dt750_088.CompT_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompT_FColumn), value, dt750_088.CompT_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompU_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompU_FColumn), dt750_088.CompU_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompU_FColumn), value, dt750_088.CompU_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompV_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompV_FColumn), dt750_088.CompV_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompV_FColumn), value, dt750_088.CompV_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompX_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompX_FColumn), dt750_088.CompX_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompX_FColumn), value, dt750_088.CompX_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompDI_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompDI_FColumn), dt750_088.CompDI_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompDI_FColumn), value, dt750_088.CompDI_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' SituazPart, TipoStampa, DisplaySt and both M750Impegno columns use the same string
        ''' helpers as the Comp*_F flags, so they behave the same way on a Deleted row.
        ''' </summary>
        Public Property SituazPart() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.SituazPartColumn), dt750_088.SituazPartColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.SituazPartColumn), value, dt750_088.SituazPartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Counts are Short, so the range is -32768 to 32767. A caller holding an Integer count
        ''' must narrow it first, and CShort(40000) throws OverflowException, so larger counts never
        ''' reach the column.
        ''' </summary>
        Public Property NumIntSTS() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumIntSTSColumn), dt750_088.NumIntSTSColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumIntSTSColumn), value, dt750_088.NumIntSTSColumn.ColumnName)
            End Set
        End Property

        Public Property TipoStampa() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.TipoStampaColumn), dt750_088.TipoStampaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.TipoStampaColumn), value, dt750_088.TipoStampaColumn.ColumnName)
            End Set
        End Property

        Public Property DisplaySt() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.DisplayStColumn), dt750_088.DisplayStColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.DisplayStColumn), value, dt750_088.DisplayStColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' M750Impegno and M750Impegno_IRAP are separate columns. Setting one never changes the
        ''' other.
        ''' </summary>
        Public Property M750Impegno() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.M750ImpegnoColumn), dt750_088.M750ImpegnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.M750ImpegnoColumn), value, dt750_088.M750ImpegnoColumn.ColumnName)
            End Set
        End Property

        Public Property M750Impegno_IRAP() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.M750Impegno_IRAPColumn), dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.M750Impegno_IRAPColumn), value, dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumBase through NumJSezI read and write through GetFieldShort and SetField in the same
        ''' way as the string properties. The same column-object and column-name pairing rule
        ''' applies.
        ''' </summary>
        Public Property NumBase() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumBaseColumn), dt750_088.NumBaseColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumBaseColumn), value, dt750_088.NumBaseColumn.ColumnName)
            End Set
        End Property

        Public Property NumA() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumAColumn), dt750_088.NumAColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumAColumn), value, dt750_088.NumAColumn.ColumnName)
            End Set
        End Property

        Public Property NumB() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumBColumn), dt750_088.NumBColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumBColumn), value, dt750_088.NumBColumn.ColumnName)
            End Set
        End Property

        Public Property NumD() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumDColumn), dt750_088.NumDColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumDColumn), value, dt750_088.NumDColumn.ColumnName)
            End Set
        End Property

        Public Property NumE() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumEColumn), dt750_088.NumEColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumEColumn), value, dt750_088.NumEColumn.ColumnName)
            End Set
        End Property

        Public Property NumF() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumFColumn), dt750_088.NumFColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumFColumn), value, dt750_088.NumFColumn.ColumnName)
            End Set
        End Property

        Public Property NumG() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumGColumn), dt750_088.NumGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumGColumn), value, dt750_088.NumGColumn.ColumnName)
            End Set
        End Property

        Public Property NumTR() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumTRColumn), dt750_088.NumTRColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumTRColumn), value, dt750_088.NumTRColumn.ColumnName)
            End Set
        End Property

        Public Property NumH() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumHColumn), dt750_088.NumHColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumHColumn), value, dt750_088.NumHColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumHSezI is a counter separate from NumH. Nothing in this row keeps the two consistent
        ''' with each other, so any relation between them has to be kept by the code that sets them.
        ''' </summary>
        Public Property NumHSezI() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumHSezIColumn), dt750_088.NumHSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumHSezIColumn), value, dt750_088.NumHSezIColumn.ColumnName)
            End Set
        End Property

        Public Property NumJ() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumJColumn), dt750_088.NumJColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumJColumn), value, dt750_088.NumJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumJSezI stands beside NumJ under the same rule as NumHSezI and NumH. Writing one does
        ''' not adjust the other.
        ''' </summary>
        Public Property NumJSezI() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumJSezIColumn), dt750_088.NumJSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumJSezIColumn), value, dt750_088.NumJSezIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
