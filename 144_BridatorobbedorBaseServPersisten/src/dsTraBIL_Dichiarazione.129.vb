Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The time is kept as a String, so nothing here checks bridator format. It is written
        ''' independently of Var_SiglaOpBilMan, and setting one leaves the other unchanged.
        ''' </summary>
        Public Property Var_OraBilMan() As String
            Get
                ' The cell is read through the DataRow indexer before the helper sees it. On a
                ' row whose state is Deleted, this throws DeletedRowInaccessibleException
                ' instead of returning a value. The column name travels with the raw value,
                ' and turning DBNull into a String is left to GetFieldString.
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_OraBilManColumn), Me.dtBIL_088.Var_OraBilManColumn.ColumnName)
            End Get
            Set
                ' The setter also reads the current cell first and hands it to SetField along
                ' with the new value. Assigning to a deleted row therefore fails the same way
                ' as reading it, before SetField runs. Every setter in this class follows this
                ' pattern.
                Me.SetField(Me(Me.dtBIL_088.Var_OraBilManColumn), value, Me.dtBIL_088.Var_OraBilManColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOpBilMan() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_SiglaOpBilManColumn), Me.dtBIL_088.Var_SiglaOpBilManColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Var_SiglaOpBilManColumn), value, Me.dtBIL_088.Var_SiglaOpBilManColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Error flags are Short and read with GetFieldShort. The helper has to match the
        ''' property type, so changing this to Integer means switching to GetFieldInt, as
        ''' Sys_Identity does. An Integer variable holding 40000 fails at the conversion to
        ''' Short before SetField is reached: it is a compile error under Option Strict On and
        ''' an OverflowException otherwise.
        ''' </summary>
        Public Property Erro_C03() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_C03Column), Me.dtBIL_088.Erro_C03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_C03Column), value, Me.dtBIL_088.Erro_C03Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same Short range, -32768 to 32767, and the same helper pairing as Erro_C03.
        ''' </summary>
        Public Property Erro_C14() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_C14Column), Me.dtBIL_088.Erro_C14Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_C14Column), value, Me.dtBIL_088.Erro_C14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Stored and returned as a String. Nothing here parses or pads it, so bridator format is
        ''' whatever the caller writes.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Sys_NumArcColumn), Me.dtBIL_088.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Sys_NumArcColumn), value, Me.dtBIL_088.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Integer column read with GetFieldInt, paired like Sys_NumDic. Values above
        ''' 2,147,483,647 cannot reach the column through this property.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_088.Sys_IdentityColumn), Me.dtBIL_088.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Sys_IdentityColumn), value, Me.dtBIL_088.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_088.Sys_NumDicColumn), Me.dtBIL_088.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Sys_NumDicColumn), value, Me.dtBIL_088.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

        Public Property TrasSitCont() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TrasSitContColumn), Me.dtBIL_088.TrasSitContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.TrasSitContColumn), value, Me.dtBIL_088.TrasSitContColumn.ColumnName)
            End Set
        End Property

        Public Property RendComp283() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RendComp283Column), Me.dtBIL_088.RendComp283Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.RendComp283Column), value, Me.dtBIL_088.RendComp283Column.ColumnName)
            End Set
        End Property

        Public Property RendComp283Con() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RendComp283ConColumn), Me.dtBIL_088.RendComp283ConColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.RendComp283ConColumn), value, Me.dtBIL_088.RendComp283ConColumn.ColumnName)
            End Set
        End Property

        Public Property ConfIniAzCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.ConfIniAzConsColumn), Me.dtBIL_088.ConfIniAzConsColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.ConfIniAzConsColumn), value, Me.dtBIL_088.ConfIniAzConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The document fields from here to DocBilancio each hold one String. These accessors
        ''' store the text as given and do no checks on it.
        ''' </summary>
        Public Property DocIstanzaXBRL() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocIstanzaXBRLColumn), Me.dtBIL_088.DocIstanzaXBRLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocIstanzaXBRLColumn), value, Me.dtBIL_088.DocIstanzaXBRLColumn.ColumnName)
            End Set
        End Property

        Public Property DocConsorzi() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocConsorziColumn), Me.dtBIL_088.DocConsorziColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocConsorziColumn), value, Me.dtBIL_088.DocConsorziColumn.ColumnName)
            End Set
        End Property

        Public Property DocRelaGest() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocRelaGestColumn), Me.dtBIL_088.DocRelaGestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocRelaGestColumn), value, Me.dtBIL_088.DocRelaGestColumn.ColumnName)
            End Set
        End Property

        Public Property DocRelaColl() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocRelaCollColumn), Me.dtBIL_088.DocRelaCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocRelaCollColumn), value, Me.dtBIL_088.DocRelaCollColumn.ColumnName)
            End Set
        End Property

        Public Property DocRevisore() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocRevisoreColumn), Me.dtBIL_088.DocRevisoreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocRevisoreColumn), value, Me.dtBIL_088.DocRevisoreColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbaleColumn), Me.dtBIL_088.DocVerbaleColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbaleColumn), value, Me.dtBIL_088.DocVerbaleColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbAppr() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbApprColumn), Me.dtBIL_088.DocVerbApprColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbApprColumn), value, Me.dtBIL_088.DocVerbApprColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbNomi() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbNomiColumn), Me.dtBIL_088.DocVerbNomiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbNomiColumn), value, Me.dtBIL_088.DocVerbNomiColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbDese() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbDeseColumn), Me.dtBIL_088.DocVerbDeseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbDeseColumn), value, Me.dtBIL_088.DocVerbDeseColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbCdA() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbCdAColumn), Me.dtBIL_088.DocVerbCdAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbCdAColumn), value, Me.dtBIL_088.DocVerbCdAColumn.ColumnName)
            End Set
        End Property

        Public Property DocBilValuta() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocBilValutaColumn), Me.dtBIL_088.DocBilValutaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocBilValutaColumn), value, Me.dtBIL_088.DocBilValutaColumn.ColumnName)
            End Set
        End Property

        Public Property DocVerbSind() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocVerbSindColumn), Me.dtBIL_088.DocVerbSindColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocVerbSindColumn), value, Me.dtBIL_088.DocVerbSindColumn.ColumnName)
            End Set
        End Property

        Public Property DocBilancio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DocBilancioColumn), Me.dtBIL_088.DocBilancioColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DocBilancioColumn), value, Me.dtBIL_088.DocBilancioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Pubblica and Notifica are plain Strings, so nothing here restricts them to a fixed
        ''' set of flag values. Callers keep that rule.
        ''' </summary>
        Public Property Pubblica() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.PubblicaColumn), Me.dtBIL_088.PubblicaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.PubblicaColumn), value, Me.dtBIL_088.PubblicaColumn.ColumnName)
            End Set
        End Property

        Public Property Notifica() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.NotificaColumn), Me.dtBIL_088.NotificaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.NotificaColumn), value, Me.dtBIL_088.NotificaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The date and time of the archive change are separate String columns, with the
        ''' operator code in SiglaOpArch. Setting one never updates the other two, and nothing
        ''' here keeps them in step.
        ''' </summary>
        Public Property DatVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DatVarArchColumn), Me.dtBIL_088.DatVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DatVarArchColumn), value, Me.dtBIL_088.DatVarArchColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.OraVarArchColumn), Me.dtBIL_088.OraVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.OraVarArchColumn), value, Me.dtBIL_088.OraVarArchColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaOpArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.SiglaOpArchColumn), Me.dtBIL_088.SiglaOpArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.SiglaOpArchColumn), value, Me.dtBIL_088.SiglaOpArchColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short like the error flags. The date, time and operator columns that follow are
        ''' independent of it, so changing this value leaves them untouched.
        ''' </summary>
        Public Property AcqBilAggr() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.AcqBilAggrColumn), Me.dtBIL_088.AcqBilAggrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.AcqBilAggrColumn), value, Me.dtBIL_088.AcqBilAggrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same split as the archive fields: this date, OraVarAcqBilAgg and SiglaOpAcqBilAgg
        ''' are separate Strings, and none is filled in when another is set.
        ''' </summary>
        Public Property DatVarAcqBilAgg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DatVarAcqBilAggColumn), Me.dtBIL_088.DatVarAcqBilAggColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DatVarAcqBilAggColumn), value, Me.dtBIL_088.DatVarAcqBilAggColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAcqBilAgg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.OraVarAcqBilAggColumn), Me.dtBIL_088.OraVarAcqBilAggColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.OraVarAcqBilAggColumn), value, Me.dtBIL_088.OraVarAcqBilAggColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaOpAcqBilAgg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.SiglaOpAcqBilAggColumn), Me.dtBIL_088.SiglaOpAcqBilAggColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.SiglaOpAcqBilAggColumn), value, Me.dtBIL_088.SiglaOpAcqBilAggColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short with the same -32768 to 32767 range. DichSelRipTes after it is a separate
        ''' String that is neither cleared nor set when this changes.
        ''' </summary>
        Public Property RiportoTesti() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.RiportoTestiColumn), Me.dtBIL_088.RiportoTestiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.RiportoTestiColumn), value, Me.dtBIL_088.RiportoTestiColumn.ColumnName)
            End Set
        End Property

        Public Property DichSelRipTes() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.DichSelRipTesColumn), Me.dtBIL_088.DichSelRipTesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.DichSelRipTesColumn), value, Me.dtBIL_088.DichSelRipTesColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
