Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Status code of one declaration section. Every StatoMessaggi property below uses this
        ''' same read/write pattern, each bound to bridator own column of dtIMP_088.
        ''' </summary>
        Public Property StatoMessaggiMAN() As Short
            Get
                ' The column appears twice in each accessor: once as fn and once by name for the
                ' helper. Both must point at the same column. If one is changed without the other,
                ' the value is read from one column and written back to a different one.
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiMANColumn
                ' This reads through the row indexer, so it throws on a deleted row before the
                ' helper is reached.
                Dim obj As Object = Me(fn)
                ' The conversion to Short happens in the helper. The column itself is not retyped,
                ' and the value stored in it stays as the table defines it.
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiMANColumn.ColumnName)
                ' This writes the value back to the same column, which runs the indexer setter.
                ' ColumnChanging and ColumnChanged handlers therefore fire on a plain read too. A
                ' handler must not take such an event as proof that a caller set a new value.
                Me(fn) = obj
                ' The value is returned only after the write-back. Any exception raised by the
                ' write-back or a column handler reaches the caller of the getter.
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiMANColumn
                ' The current value is fetched first and passed to SetField together with the new
                ' one. The column then receives obj as SetField left it, not value as given.
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiMANColumn.ColumnName)
                ' This must stay after SetField, because it is what stores obj. The assignment
                ' goes through the indexer, so the same column events run as for any direct write
                ' to the row.
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as StatoMessaggiMAN, bound to StatoMessaggiCONColumn.
        ''' </summary>
        Public Property StatoMessaggiCON() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCONColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiCONColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCONColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiCONColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' The section status properties from here to StatoMessaggiACE differ only in the column
        ''' they name. A new section needs a column on the table plus a property copied with every
        ''' column reference changed.
        ''' </summary>
        Public Property StatoMessaggiLEA() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiLEAColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiLEAColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiLEAColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiLEAColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiCA() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCAColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiCAColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCAColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiCAColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiCAC() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCACColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiCACColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCACColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiCACColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiINP() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiINPColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiINPColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiINPColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiINPColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiICF() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiICFColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiICFColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiICFColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiICFColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiQUI() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiQUIColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiQUIColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiQUIColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiQUIColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiCN() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCNColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiCNColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCNColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiCNColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiGEN() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiGENColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiGENColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiGENColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiGENColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiUTP() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiUTPColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiUTPColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiUTPColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiUTPColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiPER() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiPERColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiPERColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiPERColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiPERColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiSOC() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiSOCColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiSOCColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiSOCColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiSOCColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRS() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRSColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRSColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRSColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRSColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRIE() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRIEColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRIEColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRIEColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRIEColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRIV() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRIVColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRIVColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRIVColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRIVColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiCE() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCEColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiCEColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiCEColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiCEColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRL() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRLColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRLColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRLColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRLColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiIRA() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiIRAColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiIRAColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiIRAColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiIRAColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRK() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRKColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRKColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRKColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRKColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRJ() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRJColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRJColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRJColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRJColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiTR() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiTRColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiTRColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiTRColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiTRColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRU() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRUColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRUColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRUColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRUColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRH() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRHColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRHColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRHColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRHColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        Public Property StatoMessaggiRT() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRTColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiRTColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiRTColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiRTColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Last of the section status codes. Setting it does not touch any other section, and
        ''' nothing here derives an overall status from the individual ones.
        ''' </summary>
        Public Property StatoMessaggiACE() As Short
            Get
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiACEColumn
                Dim obj As Object = Me(fn)
                Dim v As Short = GetFieldShort(obj, dtIMP_088.StatoMessaggiACEColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As Short)
                Dim fn As DataColumn = dtIMP_088.StatoMessaggiACEColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.StatoMessaggiACEColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Kept as String. No date type or parsing is applied in this class, so the format is
        ''' whatever the writer stored. Ordering or comparing two values compares text, not dates.
        ''' </summary>
        Public Property DatVarImpCaFi() As String
            Get
                ' Like the status codes, this is read through the indexer and written back. The
                ' same events fire and the same deleted-row rule applies.
                Dim fn As DataColumn = dtIMP_088.DatVarImpCaFiColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.DatVarImpCaFiColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.DatVarImpCaFiColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.DatVarImpCaFiColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Held apart from DatVarImpCaFi and written by bridator own setter. A caller recording an
        ''' import run has to set both, or the pair can describe different runs.
        ''' </summary>
        Public Property OraVarImpCaFi() As String
            Get
                Dim fn As DataColumn = dtIMP_088.OraVarImpCaFiColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.OraVarImpCaFiColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.OraVarImpCaFiColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.OraVarImpCaFiColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' One of three answer columns (Yes, No, UnNec) for the same checklist item. Each is an
        ''' independent String, and nothing in this class keeps only one of the three set or checks
        ''' the text stored.
        ''' </summary>
        Public Property ChkLst_ImpCaFiYes() As String
            Get
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiYesColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.ChkLst_ImpCaFiYesColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiYesColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.ChkLst_ImpCaFiYesColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Written independently of ChkLst_ImpCaFiYes. Setting this does not clear the other two
        ''' answers.
        ''' </summary>
        Public Property ChkLst_ImpCaFiNo() As String
            Get
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiNoColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.ChkLst_ImpCaFiNoColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiNoColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.ChkLst_ImpCaFiNoColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Third answer for the same item. Readers that decide which answer applies must handle
        ''' more than one column being filled, because the row allows it.
        ''' </summary>
        Public Property ChkLst_ImpCaFiUnNec() As String
            Get
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiUnNecColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.ChkLst_ImpCaFiUnNecColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Whether the filing-service import ran, held as text rather than Boolean. The strings
        ''' meaning yes or no are decided by callers, and this property passes any value through to
        ''' SetField.
        ''' </summary>
        Public Property ImpCasFiscEseguito() As String
            Get
                ' The value comes back as written, with no trimming or case folding in this
                ' accessor. Callers comparing it must match the exact text used when it was
                ' stored.
                Dim fn As DataColumn = dtIMP_088.ImpCasFiscEseguitoColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.ImpCasFiscEseguitoColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                Dim fn As DataColumn = dtIMP_088.ImpCasFiscEseguitoColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.ImpCasFiscEseguitoColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

        ''' <summary>
        ''' Marks a return that came from the income-tax form. Like the other flags it is plain text
        ''' with no value check here, so readers must agree with writers on the strings used.
        ''' </summary>
        Public Property DichDaRedditi() As String
            Get
                Dim fn As DataColumn = dtIMP_088.DichDaRedditiColumn
                Dim obj As Object = Me(fn)
                Dim v As String = GetFieldString(obj, dtIMP_088.DichDaRedditiColumn.ColumnName)
                Me(fn) = obj
                Return v
            End Get
            Set(ByVal value As String)
                ' Setting this does not change any section status or import field. The flag and
                ' the rest of the row are kept in step only by the callers that write them.
                Dim fn As DataColumn = dtIMP_088.DichDaRedditiColumn
                Dim obj As Object = Me(fn)
                Me.SetField(obj, value, dtIMP_088.DichDaRedditiColumn.ColumnName)
                Me(fn) = obj
                Return
            End Set
        End Property

    End Class

End Class
