Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' This is a read-only overload. The caller chooses bolNegative and it goes to GetFieldlong
        ''' unchanged as the sign option. Because it is ReadOnly it can never be the target of an
        ''' assignment.
        ''' </summary>
        Public ReadOnly Property AVIIIIncre(bolNegative As Boolean) As Long
            Get
                ' The row indexer is evaluated before GetFieldlong runs. On a deleted row, ADO.NET
                ' raises DeletedRowInaccessibleException here and the sign option is never
                ' reached.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIIIIncreColumn), Me.dtBIL_006.AVIIIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount column has this pair of members: a read/write property and a ReadOnly
        ''' overload taking bolNegative. VB chooses between them by argument count, so an assignment
        ''' such as AVIIIDecre = x always resolves to this parameterless form.
        ''' </summary>
        Public Property AVIIIDecre() As Long
            Get
                ' The parameterless getter fixes bolNegative at False, so AVIIIDecre and
                ' AVIIIDecre(False) return the same value. Code that needs the other sign handling
                ' must call the overload explicitly.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIIIDecreColumn), Me.dtBIL_006.AVIIIDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' SetField receives the column's current value, the new value and the column name,
                ' in that order. Of Long pins the stored type to a 64-bit integer, so amounts stay
                ' whole numbers within Int64 range.
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AVIIIDecreColumn), value, Me.dtBIL_006.AVIIIDecreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The column name is taken from the column object rather than a literal. Renaming the
        ''' column in the table therefore keeps the name passed here in step with the schema.
        ''' </summary>
        Public ReadOnly Property AVIIIDecre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIIIDecreColumn), Me.dtBIL_006.AVIIIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reclassification amounts follow the same contract: a False sign option on the plain
        ''' read, and the flag honoured only through the overload.
        ''' </summary>
        Public Property AVIIIRicla() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIIIRiclaColumn), Me.dtBIL_006.AVIIIRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AVIIIRiclaColumn), value, Me.dtBIL_006.AVIIIRiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVIIIRicla(bolNegative As Boolean) As Long
            Get
                ' Only the flag differs from the plain getter. Whatever changes when it is True is
                ' decided inside GetFieldlong, not in this row class.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVIIIRiclaColumn), Me.dtBIL_006.AVIIIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' FILLER01 is handled exactly like the amount columns. It is stored as Long, read with
        ''' False by default, and writable only through the parameterless form.
        ''' </summary>
        Public Property FILLER01() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.FILLER01Column), Me.dtBIL_006.FILLER01Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.FILLER01Column), value, Me.dtBIL_006.FILLER01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER01(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.FILLER01Column), Me.dtBIL_006.FILLER01Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_AIX uses the same Long storage and sign-option pair as bridator neighbours, so the same
        ''' assignment and overload rules apply.
        ''' </summary>
        Public Property Q_AIX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AIXColumn), Me.dtBIL_006.Q_AIXColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_AIXColumn), value, Me.dtBIL_006.Q_AIXColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AIX(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AIXColumn), Me.dtBIL_006.Q_AIXColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AIXAttr and AIXAltreDest are separate columns. Writing one never touches the other, and
        ''' no total is kept in step by this class.
        ''' </summary>
        Public Property AIXAttr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXAttrColumn), Me.dtBIL_006.AIXAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXAttrColumn), value, Me.dtBIL_006.AIXAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXAttr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXAttrColumn), Me.dtBIL_006.AIXAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXAltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXAltreDestColumn), Me.dtBIL_006.AIXAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXAltreDestColumn), value, Me.dtBIL_006.AIXAltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXAltreDest(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXAltreDestColumn), Me.dtBIL_006.AIXAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Increase and decrease amounts are stored independently. Any netting between AIXIncre and
        ''' AIXDecre must happen in the caller, because neither setter reads the other column.
        ''' </summary>
        Public Property AIXIncre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXIncreColumn), Me.dtBIL_006.AIXIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXIncreColumn), value, Me.dtBIL_006.AIXIncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXIncre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXIncreColumn), Me.dtBIL_006.AIXIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXDecre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXDecreColumn), Me.dtBIL_006.AIXDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXDecreColumn), value, Me.dtBIL_006.AIXDecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXDecre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXDecreColumn), Me.dtBIL_006.AIXDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AIXRicla() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXRiclaColumn), Me.dtBIL_006.AIXRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIXRiclaColumn), value, Me.dtBIL_006.AIXRiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIXRicla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXRiclaColumn), Me.dtBIL_006.AIXRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXColumn), Me.dtBIL_006.AXColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXColumn), value, Me.dtBIL_006.AXColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AX(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXColumn), Me.dtBIL_006.AXColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_AX is read and written like Q_AIX and Q_A: a parameterless Long property plus the
        ''' bolNegative overload.
        ''' </summary>
        Public Property Q_AX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AXColumn), Me.dtBIL_006.Q_AXColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_AXColumn), value, Me.dtBIL_006.Q_AXColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AX(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AXColumn), Me.dtBIL_006.Q_AXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AXAttr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXAttrColumn), Me.dtBIL_006.AXAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXAttrColumn), value, Me.dtBIL_006.AXAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AXAttr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXAttrColumn), Me.dtBIL_006.AXAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AXAltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXAltreDestColumn), Me.dtBIL_006.AXAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXAltreDestColumn), value, Me.dtBIL_006.AXAltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AXAltreDest(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXAltreDestColumn), Me.dtBIL_006.AXAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AXIncre, AXDecre and AXRicla keep to the column order of the AIX group. Adding a column
        ''' means adding both the read/write form and the ReadOnly overload to keep the pair pattern
        ''' whole.
        ''' </summary>
        Public Property AXIncre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXIncreColumn), Me.dtBIL_006.AXIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXIncreColumn), value, Me.dtBIL_006.AXIncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AXIncre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXIncreColumn), Me.dtBIL_006.AXIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AXDecre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXDecreColumn), Me.dtBIL_006.AXDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXDecreColumn), value, Me.dtBIL_006.AXDecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AXDecre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXDecreColumn), Me.dtBIL_006.AXDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AXRicla() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXRiclaColumn), Me.dtBIL_006.AXRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AXRiclaColumn), value, Me.dtBIL_006.AXRiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AXRicla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AXRiclaColumn), Me.dtBIL_006.AXRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AColumn), Me.dtBIL_006.AColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AColumn), value, Me.dtBIL_006.AColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AColumn), Me.dtBIL_006.AColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_A() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AColumn), Me.dtBIL_006.Q_AColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_AColumn), value, Me.dtBIL_006.Q_AColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_A(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AColumn), Me.dtBIL_006.Q_AColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AAttr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AAttrColumn), Me.dtBIL_006.AAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AAttrColumn), value, Me.dtBIL_006.AAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AAttr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AAttrColumn), Me.dtBIL_006.AAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AAltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AAltreDestColumn), Me.dtBIL_006.AAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AAltreDestColumn), value, Me.dtBIL_006.AAltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AAltreDest(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AAltreDestColumn), Me.dtBIL_006.AAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' As with every setter here, a value assigned through AIncre reaches the row only through
        ''' SetField. The returned value always comes back through GetFieldlong, never from a cached
        ''' field.
        ''' </summary>
        Public Property AIncre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIncreColumn), Me.dtBIL_006.AIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AIncreColumn), value, Me.dtBIL_006.AIncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AIncre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIncreColumn), Me.dtBIL_006.AIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ADecre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ADecreColumn), Me.dtBIL_006.ADecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.ADecreColumn), value, Me.dtBIL_006.ADecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ADecre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ADecreColumn), Me.dtBIL_006.ADecreColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
