' Defines a typed DataTable and its DataRow for a record keyed by ChiavePadre, ChiaveCustom and
' Sys_NumArc, holding numeric, text and code fields grouped under the prefixes I_, Q_, W_, W2_ and
' W8_. The table hands out each column through a read-only property backed by a cached field, and
' the row reads and writes its cells by passing those columns, or the cell values they index, to
' helper methods of its base classes. The table's NewRowFromBuilder override creates the rows, and
' each row keeps a reference to its owning table from construction on; every field property
' depends on that reference. Several code-valued setters accept only listed single digits and show
' a message box instead of writing when a value falls outside the list. The classes are split over
' several partial declarations, whose Inherits lines must all name the same base types, which the
' two Imports let them do with short or qualified names.
Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base

Partial Public Class ds750_450
    Inherits DataSetBase


    Partial Public Class _750_450DataTable
        Inherits DataTableBase
        Implements IEnumerable


        ''' <summary>
        ''' Every XColumn property of this table returns a column object kept in a dc field of the
        ''' table, and the row properties reach their cells only through these, so renaming or
        ''' removing one breaks each row accessor that uses it.
        ''' </summary>
        Public ReadOnly Property W2_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW2_IrpCre
            End Get
        End Property

        ''' <summary>
        ''' The W_ columns form one group and the W8_ columns repeat the same names later; each is
        ''' read from its own field, so code must pick the prefix that matches the cell it means.
        ''' </summary>
        Public ReadOnly Property W_CreIRESDaRXColumn() As DataColumn
            Get
                Return Me.dcW_CreIRESDaRX
            End Get
        End Property

        ''' <summary>
        ''' The row accessor for the W8_ twin of this column limits its value to 0, 1 or 2; this
        ''' property only hands out the column and applies no check of its own.
        ''' </summary>
        Public ReadOnly Property W_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W_CreDimAccColumn() As DataColumn
            Get
                Return Me.dcW_CreDimAcc
            End Get
        End Property

        ''' <summary>
        ''' The W2_ and W8_ row setters for this field limit its code to the single digits 0 to 4, a
        ''' rule the column object itself does not carry.
        ''' </summary>
        Public ReadOnly Property W_Calc_AccColumn() As DataColumn
            Get
                Return Me.dcW_Calc_Acc
            End Get
        End Property

        ''' <summary>
        ''' Imposta columns exist in W_, W2_, W8_ and Q_ forms; the row accessors for the last three
        ''' read them as Long through GetFieldlong, not as Decimal.
        ''' </summary>
        Public ReadOnly Property W_ImpostaColumn() As DataColumn
            Get
                Return Me.dcW_Imposta
            End Get
        End Property

        Public ReadOnly Property W_AccTotColumn() As DataColumn
            Get
                Return Me.dcW_AccTot
            End Get
        End Property

        ''' <summary>
        ''' IAcc and IIAcc appear as a pair here and again in the W8_ group, and each pair has its
        ''' own DaVers companion column returned by the next properties.
        ''' </summary>
        Public ReadOnly Property W_IAccColumn() As DataColumn
            Get
                Return Me.dcW_IAcc
            End Get
        End Property

        Public ReadOnly Property W_IAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W_IIAccColumn() As DataColumn
            Get
                Return Me.dcW_IIAcc
            End Get
        End Property

        Public ReadOnly Property W_IIAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDaVers
            End Get
        End Property

        ''' <summary>
        ''' W_IrpCre and W2_IrpCre come from separate fields although their names differ only by the
        ''' prefix digit, so swapping them still compiles and silently targets the other cell.
        ''' </summary>
        Public ReadOnly Property W_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW_IrpCre
            End Get
        End Property

        ''' <summary>
        ''' W2_DaVersare and W_DaVersare follow the same rule as the other prefix pairs: each name
        ''' has its own field and its own cell.
        ''' </summary>
        Public ReadOnly Property W2_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW2_DaVersare
            End Get
        End Property

        Public ReadOnly Property W_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW_DaVersare
            End Get
        End Property

        ''' <summary>
        ''' The I_ group spells this name IAccVers_Rid_Vers, unlike the IAccDaVers_Vers form of the
        ''' W_, W2_ and W8_ groups, so a reference built by swapping prefixes does not compile.
        ''' </summary>
        Public ReadOnly Property I_IAccVers_Rid_VersColumn() As DataColumn
            Get
                Return Me.dcI_IAccVers_Rid_Vers
            End Get
        End Property

        ''' <summary>
        ''' Ridetermina_I and Ridetermina are separate columns in each group; the row accessors for
        ''' the Q_, W2_, W_ and W8_ versions treat both as strings.
        ''' </summary>
        Public ReadOnly Property I_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcI_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property I_RideterminaColumn() As DataColumn
            Get
                Return Me.dcI_Ridetermina
            End Get
        End Property

        ''' <summary>
        ''' AccRid heads the five Rid decimal columns of each group; the Q_, W2_, W_ and W8_ row
        ''' accessors read AccRid and its four companions as Decimal through GetFieldDec.
        ''' </summary>
        Public ReadOnly Property I_AccRidColumn() As DataColumn
            Get
                Return Me.dcI_AccRid
            End Get
        End Property

        Public ReadOnly Property I_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcI_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcI_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property I_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcI_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcI_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' The Q_ spelling is IAccDaVer_Vers, one letter shorter than the W_ and W2_ forms, and the
        ''' row accessor Q_IAccDaVer_Vers uses this exact name.
        ''' </summary>
        Public ReadOnly Property Q_IAccDaVer_VersColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDaVer_Vers
            End Get
        End Property

        ''' <summary>
        ''' Q_Ridetermina_I and Q_Ridetermina back two string properties of the row with no value
        ''' check, unlike the code fields that limit their digits.
        ''' </summary>
        Public ReadOnly Property Q_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcQ_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property Q_RideterminaColumn() As DataColumn
            Get
                Return Me.dcQ_Ridetermina
            End Get
        End Property

        ''' <summary>
        ''' Q_AccRid through Q_IIAccDaVersRid form the five Q_ Rid decimal columns, each mirrored
        ''' one for one by a W2_, a W_ and a W8_ column with its own field.
        ''' </summary>
        Public ReadOnly Property Q_AccRidColumn() As DataColumn
            Get
                Return Me.dcQ_AccRid
            End Get
        End Property

        Public ReadOnly Property Q_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcQ_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property Q_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcQ_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' Starts the W2_ block, which lists the same eight names as the Q_ block before it, apart
        ''' from the IAccDaVers_Vers spelling.
        ''' </summary>
        Public ReadOnly Property W2_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDaVers_Vers
            End Get
        End Property

        ''' <summary>
        ''' W2_Ridetermina_I is a separate column from W2_Ridetermina below, and the row exposes
        ''' both as strings.
        ''' </summary>
        Public ReadOnly Property W2_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW2_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W2_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW2_Ridetermina
            End Get
        End Property

        ''' <summary>
        ''' The row reads and writes W2_AccRid as Decimal and, like the other Rid columns, also
        ''' offers a read-only overload taking bolNegative.
        ''' </summary>
        Public ReadOnly Property W2_AccRidColumn() As DataColumn
            Get
                Return Me.dcW2_AccRid
            End Get
        End Property

        Public ReadOnly Property W2_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW2_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W2_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW2_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' The W_ block repeats the W2_ names with the single-character prefix; code that builds
        ''' column references by prefix must keep W_ and W2_ apart.
        ''' </summary>
        Public ReadOnly Property W_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVers_Vers
            End Get
        End Property

        Public ReadOnly Property W_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW_Ridetermina
            End Get
        End Property

        Public ReadOnly Property W_AccRidColumn() As DataColumn
            Get
                Return Me.dcW_AccRid
            End Get
        End Property

        Public ReadOnly Property W_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' The row's SimulaRide setter accepts only 0, 1 or 2 for this column; writes made through
        ''' the row indexer or by loading data into the table skip that check.
        ''' </summary>
        Public ReadOnly Property SimulaRideColumn() As DataColumn
            Get
                Return Me.dcSimulaRide
            End Get
        End Property

        ''' <summary>
        ''' Begins the W8_ block, the longest group, which repeats the W_ base fields and the Rid
        ''' fields together under one prefix.
        ''' </summary>
        Public ReadOnly Property W8_CreIRESDaRXColumn() As DataColumn
            Get
                Return Me.dcW8_CreIRESDaRX
            End Get
        End Property

        ''' <summary>
        ''' Paired with the W8_CalcCredIRES row setter, which refuses anything but 0, 1 or 2 and
        ''' shows a message box instead.
        ''' </summary>
        Public ReadOnly Property W8_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W8_CreDimAccColumn() As DataColumn
            Get
                Return Me.dcW8_CreDimAcc
            End Get
        End Property

        ''' <summary>
        ''' Paired with the W8_Calc_Acc row setter, whose admitted codes are the five digits 0 to 4.
        ''' </summary>
        Public ReadOnly Property W8_Calc_AccColumn() As DataColumn
            Get
                Return Me.dcW8_Calc_Acc
            End Get
        End Property

        Public ReadOnly Property W8_ImpostaColumn() As DataColumn
            Get
                Return Me.dcW8_Imposta
            End Get
        End Property

        Public ReadOnly Property W8_AccTotColumn() As DataColumn
            Get
                Return Me.dcW8_AccTot
            End Get
        End Property

        Public ReadOnly Property W8_IAccColumn() As DataColumn
            Get
                Return Me.dcW8_IAcc
            End Get
        End Property

        Public ReadOnly Property W8_IAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W8_IIAccColumn() As DataColumn
            Get
                Return Me.dcW8_IIAcc
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDaVers
            End Get
        End Property

        ''' <summary>
        ''' W8_ uses the IAccDaVers_Vers spelling like W_ and W2_, and the row reads this column as
        ''' a string.
        ''' </summary>
        Public ReadOnly Property W8_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVers_Vers
            End Get
        End Property

        ''' <summary>
        ''' The row reads and writes W8_IrpCre as Decimal, while W8_Imposta and W8_CreIRESDaRX go
        ''' through the Long helpers.
        ''' </summary>
        Public ReadOnly Property W8_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW8_IrpCre
            End Get
        End Property

        Public ReadOnly Property W8_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW8_DaVersare
            End Get
        End Property

        ''' <summary>
        ''' W8_Ridetermina_I and W8_Ridetermina are the string columns of the W8_ group, and their
        ''' row setters apply no value check.
        ''' </summary>
        Public ReadOnly Property W8_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW8_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W8_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW8_Ridetermina
            End Get
        End Property

        Public ReadOnly Property W8_AccRidColumn() As DataColumn
            Get
                Return Me.dcW8_AccRid
            End Get
        End Property

        Public ReadOnly Property W8_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W8_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the third part of the key that FindByKey passes to Rows.Find, after
        ''' ChiavePadre and ChiaveCustom, and its row accessor is typed String.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' The row reads Sys_Identity and Sys_NumDic through GetFieldInt as Integer, unlike the
        ''' Long and Decimal helpers used for amounts.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts the entries in Rows, which include rows marked Deleted until AcceptChanges runs,
        ''' so this is not always the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default property, so callers write table(i); the index is zero-based, and an index
        ''' outside 0 to Count - 1 throws IndexOutOfRangeException from the row collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_450Row
            Get
                ' The cast holds because NewRowFromBuilder builds the rows of this table as
                ' _750_450Row.
                Return CType(Me.Rows(index), _750_450Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base Clone copies only the schema, not the rows. InitVars runs on the copy so
            ' bridator cached column fields are set up for the copy itself, not left on the source
            ' table.
            Dim cln As _750_450DataTable = CType(MyBase.Clone(), _750_450DataTable)
            cln.InitVars()
            ' Returned through the DataTable signature of the override, so callers cast the result
            ' back to _750_450DataTable to reach the typed members.
            Return cln
        End Function

        ''' <summary>
        ''' Creates a detached row with this table's schema and default values; it is not in Rows
        ''' until Add_750_450Row adds it, so Count and FindByKey ignore it until then.
        ''' </summary>
        Public Function New_750_450Row() As _750_450Row
            Return CType(Me.NewRow(), _750_450Row)
        End Function

        ''' <summary>
        ''' DataRowCollection.Remove drops the row at once instead of marking it Deleted, so the
        ''' removal leaves no pending change in the table; row.Delete is the call that leaves a
        ''' tracked deletion.
        ''' </summary>
        Public Sub Remove_750_450Row(ByVal row As _750_450Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from New_750_450Row of this same table and not be attached yet; adding
        ''' it twice or adding one from another table throws, and when a primary key is set a
        ''' duplicate of the three key values throws ConstraintException.
        ''' </summary>
        Public Sub Add_750_450Row(ByVal row As _750_450Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection itself, so For Each yields items typed as Object,
        ''' including rows marked Deleted whose current values cannot be read; callers cast each
        ''' item to _750_450Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The DataTable calls this for each row it creates, through NewRow or while loading data,
        ''' which is why the casts to _750_450Row elsewhere in this table and row succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_450Row(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the DataTable so that the row arrays it builds use
        ''' _750_450Row; it must name the same class that NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_450Row)
        End Function

        ''' <summary>
        ''' Looks up by primary key values in the order ChiavePadre, ChiaveCustom, Sys_NumArc.
        ''' Rows.Find returns Nothing when no row matches, so the cast yields Nothing; it throws
        ''' MissingPrimaryKeyException if the table has no primary key and ArgumentException if the
        ''' key has a different number of columns. For example, FindByKey("P", "C", "1") returns the
        ''' row whose three key cells hold exactly those strings.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_450Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_450Row)
        End Function

    End Class

    <DebuggerStepThrough()> _
    Partial Public Class _750_450Row
        Inherits DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            ' MyBase.New must be the first statement of a VB constructor, and it attaches the
            ' table carried by rb, so the Table read on the next line depends on it.
            MyBase.New(rb)
            ' Caches the owning table once, because every property reads bridator column through it.
            ' The cast always holds, since only NewRowFromBuilder of _750_450DataTable creates
            ' these rows.
            Me.dt750_450 = CType(Me.Table, _750_450DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' This first partial calls the base GetFieldString with the column object alone;
                ' the later partials pass the cell value from Me(column) together with the column
                ' name, a different overload of the same helper.
                Return MyBase.GetFieldString(dt750_450.FLAGColumn)
            End Get
            Set(ByVal value As String)
                ' SetField receives the column object and the new text with no check, so any
                ' string, Nothing included, goes straight to the base helper.
                MyBase.SetField(dt750_450.FLAGColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' DatVar and OraVar are plain string fields; the row applies no format to either, so any
        ''' text given is passed to SetField as it is.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(dt750_450.DatVarColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.DatVarColumn, value)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(dt750_450.OraVarColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.OraVarColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' FlagEdit, like FLAG, is a free string with no list of admitted values, unlike the Short
        ''' code fields further down.
        ''' </summary>
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(dt750_450.FlagEditColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.FlagEditColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is the first key part that FindByKey searches on; changing it on a row
        ''' already in the table changes which key finds the row, and when a primary key is defined
        ''' a value matching another row's key raises ConstraintException.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(dt750_450.ChiavePadreColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.ChiavePadreColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second key part of FindByKey, with the same effect on lookup and
        ''' uniqueness when it is changed.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(dt750_450.ChiaveCustomColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.ChiaveCustomColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' Calcolo is a Short code read through GetFieldShort, and its setter admits only 0 and 1.
        ''' </summary>
        Public Property Calcolo() As Short
            Get
                Return MyBase.GetFieldShort(dt750_450.CalcoloColumn)
            End Get
            Set(ByVal value As Short)
                ' The check looks for the value's text inside "0|1". For 1 the text "1" is found
                ' and the value is stored; for 2, -1 or 10 the text is absent, so only the message
                ' appears and the cell keeps its earlier value.
                If Not "0|1".Contains(value.ToString) Then
                    ' MsgBox shows a modal dialog and returns when it is dismissed; the setter
                    ' then ends without raising an exception, so a caller that goes on to read
                    ' Calcolo still sees the old code.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(dt750_450.CalcoloColumn, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' I_CodReg and I_DesReg_Irap are plain text fields with no value list, written through the
        ''' same one-column SetField overload.
        ''' </summary>
        Public Property I_CodReg() As String
            Get
                Return MyBase.GetFieldString(dt750_450.I_CodRegColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.I_CodRegColumn, value)
            End Set
        End Property

        Public Property I_DesReg_Irap() As String
            Get
                Return MyBase.GetFieldString(dt750_450.I_DesReg_IrapColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(dt750_450.I_DesReg_IrapColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless I_TotImpRid_Rid passes False as the bolNegative flag to GetFieldlong;
        ''' the read-only overload below forwards whatever flag the caller supplies, and only this
        ''' form can be assigned.
        ''' </summary>
        Public Property I_TotImpRid_Rid() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_TotImpRid_RidColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(dt750_450.I_TotImpRid_RidColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' Overloads by parameter only, so row.I_TotImpRid_Rid(True) calls this getter, while
        ''' row.I_TotImpRid_Rid with no argument reaches the read-write property.
        ''' </summary>
        Public ReadOnly Property I_TotImpRid_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_TotImpRid_RidColumn, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_CreIrap is stored and read as Long, the same type as the Q_, W2_ and W8_ CreIRESDaRX
        ''' accessors.
        ''' </summary>
        Public Property I_CreIrap() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreIrapColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(dt750_450.I_CreIrapColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' Forwards the caller's flag; the read-write I_CreIrap above fixes it to False.
        ''' </summary>
        Public ReadOnly Property I_CreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreIrapColumn, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Admits 0, 1 and 2 through the same substring test as Calcolo, so 3 is refused with a
        ''' message and the cell keeps its earlier code.
        ''' </summary>
        Public Property I_CalcCredIRAP() As Short
            Get
                Return MyBase.GetFieldShort(dt750_450.I_CalcCredIRAPColumn)
            End Get
            Set(ByVal value As Short)
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna I_CalcCredIRAP della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(dt750_450.I_CalcCredIRAPColumn, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Long like I_CreIrap, and its two getters follow the same False-by-default rule as
        ''' I_TotImpRid_Rid.
        ''' </summary>
        Public Property I_CreDimAcc() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreDimAccColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(dt750_450.I_CreDimAccColumn, value)
            End Set
        End Property
        Public ReadOnly Property I_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreDimAccColumn, bolNegative)
            End Get
        End Property

        Public Property I_FlagCalcAcc_Rid() As Short
            Get
                Return MyBase.GetFieldShort(dt750_450.I_FlagCalcAcc_RidColumn)
            End Get
            Set(ByVal value As Short)
                ' Accepts only 0 to 4 through the same substring test. A multi-digit value such as
                ' 12 fails because the allowed text puts "|" between the digits. On failure the
                ' field keeps bridator previous value.
                If Not "0|1|2|3|4".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna I_FlagCalcAcc_Rid della tabella 750_450", value.ToString))
                Else
                    ' Reached for 0, 1, 2, 3 or 4 only; for example 3 becomes "3", which appears
                    ' in the list, and is stored.
                    MyBase.SetField(dt750_450.I_FlagCalcAcc_RidColumn, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' I_ImpAcconto_Rid is a Long amount, while the neighbouring I_AccTot_Rid, I_IAccDov_Rid
        ''' and I_IAccVers_Rid are Decimal and go through GetFieldDec instead of GetFieldlong.
        ''' </summary>
        Public Property I_ImpAcconto_Rid() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_ImpAcconto_RidColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(dt750_450.I_ImpAcconto_RidColumn, value)
            End Set
        End Property
        Public ReadOnly Property I_ImpAcconto_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_ImpAcconto_RidColumn, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the I_ amounts switch to Decimal, so a caller that assigns a Long value relies
        ''' on the implicit widening from Long to Decimal, which VB performs without loss.
        ''' </summary>
        Public Property I_AccTot_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_AccTot_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(dt750_450.I_AccTot_RidColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' I_AccTot_Rid(True) reads the same cell as I_AccTot_Rid and differs only in the flag
        ''' passed to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property I_AccTot_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_AccTot_RidColumn, bolNegative)
            End Get
        End Property

        Public Property I_IAccDov_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccDov_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(dt750_450.I_IAccDov_RidColumn, value)
            End Set
        End Property
        Public ReadOnly Property I_IAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccDov_RidColumn, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_IAccVers_Rid reads through a different column property from I_IAccVers_Rid_Vers,
        ''' despite the shared stem.
        ''' </summary>
        Public Property I_IAccVers_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccVers_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(dt750_450.I_IAccVers_RidColumn, value)
            End Set
        End Property
        Public ReadOnly Property I_IAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccVers_RidColumn, bolNegative)
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_450
  Inherits Serv_DefBase.DataSetBase


  Partial Public Class _750_450Row
    Inherits Serv_DefBase.DataRowBase


    ''' <summary>
    ''' This partial passes Me.Item(column), the current cell value, plus the column name to a
    ''' three-argument GetFieldDec, with False as the flag for the read-write form.
    ''' </summary>
    Public Property I_IIAccDov_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccDov_RidColumn), dt750_450.I_IIAccDov_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        ' Hands the current cell, the new Decimal and the column name to SetField; how the write
        ' is applied is up to that base helper.
        Me.SetField(Me.Item(dt750_450.I_IIAccDov_RidColumn), value, dt750_450.I_IIAccDov_RidColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' This overload differs only by bridator parameter, so both getters share one name. Only the
    ''' parameterless form has a setter.
    ''' </summary>
    Public ReadOnly Property I_IIAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        ' Forwards the caller's flag to the same three-argument GetFieldDec that the read-write
        ' getter above calls with False.
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccDov_RidColumn), dt750_450.I_IIAccDov_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Same pattern as I_IIAccDov_Rid: only the parameterless form can be assigned, and the
    ''' overload below reads with the caller's flag.
    ''' </summary>
    Public Property I_IIAccVers_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccVers_RidColumn), dt750_450.I_IIAccVers_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_IIAccVers_RidColumn), value, dt750_450.I_IIAccVers_RidColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_IIAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccVers_RidColumn), dt750_450.I_IIAccVers_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' I_CredUtil_Rid and Q_CredUtil follow the same Decimal getter and setter pattern, each on its
    ''' own column.
    ''' </summary>
    Public Property I_CredUtil_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_CredUtil_RidColumn), dt750_450.I_CredUtil_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_CredUtil_RidColumn), value, dt750_450.I_CredUtil_RidColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_CredUtil_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_CredUtil_RidColumn), dt750_450.I_CredUtil_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Q_CreIRESDaRX is a Long amount, and its getter and setter mirror the W2_ and W8_ versions,
    ''' which use GetFieldlong with the same flag rules.
    ''' </summary>
    Public Property Q_CreIRESDaRX() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreIRESDaRXColumn), dt750_450.Q_CreIRESDaRXColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_CreIRESDaRXColumn), value, dt750_450.Q_CreIRESDaRXColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Forwards bolNegative to GetFieldlong; with False it reads exactly as the parameterless
    ''' getter does.
    ''' </summary>
    Public ReadOnly Property Q_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreIRESDaRXColumn), dt750_450.Q_CreIRESDaRXColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_CalcCredIRES() As Short
      Get
        ' Reads the code without a flag, because GetFieldShort here takes only the cell value and
        ' the column name.
        Return Me.GetFieldShort(Me.Item(dt750_450.Q_CalcCredIRESColumn), dt750_450.Q_CalcCredIRESColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2", String).Contains(value.ToString()) Then
          ' The test is reversed compared with the first partial, storing when the text is found,
          ' but it admits the same values: 0, 1 or 2. The DirectCast to String leaves the literal
          ' as it is.
          Me.SetField(Me.Item(dt750_450.Q_CalcCredIRESColumn), value, dt750_450.Q_CalcCredIRESColumn.ColumnName)
        Else
          ' The interpolated message names the refused value and the column; for 5 the dialog
          ' shows 5 and the cell keeps its earlier code.
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna Q_CalcCredIRES della tabella 750_450")
        End If
      End Set
    End Property

    Public Property Q_CreDimAcc() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreDimAccColumn), dt750_450.Q_CreDimAccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_CreDimAccColumn), value, dt750_450.Q_CreDimAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_CreDimAcc(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreDimAccColumn), dt750_450.Q_CreDimAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Q_CalcAcconti admits the five codes 0 to 4; a two-digit value such as 34 is refused because
    ''' the list holds "3|4", not "34".
    ''' </summary>
    Public Property Q_CalcAcconti() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.Q_CalcAccontiColumn), dt750_450.Q_CalcAccontiColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2|3|4", String).Contains(value.ToString()) Then
          Me.SetField(Me.Item(dt750_450.Q_CalcAccontiColumn), value, dt750_450.Q_CalcAccontiColumn.ColumnName)
        Else
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna Q_CalcAcconti della tabella 750_450")
        End If
      End Set
    End Property

    ''' <summary>
    ''' Q_Imposta is a Long amount read through GetFieldlong, while Q_AccTot and the Q_ IAcc fields
    ''' that follow are Decimal.
    ''' </summary>
    Public Property Q_Imposta() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_ImpostaColumn), dt750_450.Q_ImpostaColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_ImpostaColumn), value, dt750_450.Q_ImpostaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_Imposta(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_ImpostaColumn), dt750_450.Q_ImpostaColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_AccTot() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_AccTotColumn), dt750_450.Q_AccTotColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_AccTotColumn), value, dt750_450.Q_AccTotColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_AccTot(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_AccTotColumn), dt750_450.Q_AccTotColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Q_IAccDov and Q_IIAccDov form a pair read and written as Decimal; each has a read-only
    ''' overload taking bolNegative, as every amount in this partial does.
    ''' </summary>
    Public Property Q_IAccDov() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDovColumn), dt750_450.Q_IAccDovColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IAccDovColumn), value, dt750_450.Q_IAccDovColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IAccDov(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDovColumn), dt750_450.Q_IAccDovColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IIAccDov() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDovColumn), dt750_450.Q_IIAccDovColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IIAccDovColumn), value, dt750_450.Q_IIAccDovColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IIAccDov(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDovColumn), dt750_450.Q_IIAccDovColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Q_IAccDaVers and Q_IIAccDaVers are the Decimal DaVers pair of the Q_ group, distinct from
    ''' the string Q_IAccDaVer_Vers declared in a later partial.
    ''' </summary>
    Public Property Q_IAccDaVers() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDaVersColumn), dt750_450.Q_IAccDaVersColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IAccDaVersColumn), value, dt750_450.Q_IAccDaVersColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDaVersColumn), dt750_450.Q_IAccDaVersColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IIAccDaVers() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDaVersColumn), dt750_450.Q_IIAccDaVersColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IIAccDaVersColumn), value, dt750_450.Q_IIAccDaVersColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDaVersColumn), dt750_450.Q_IIAccDaVersColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_CredUtil() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_CredUtilColumn), dt750_450.Q_CredUtilColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_CredUtilColumn), value, dt750_450.Q_CredUtilColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_CredUtil(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_CredUtilColumn), dt750_450.Q_CredUtilColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' I_DaVersare sits among the Q_ members but reads through I_DaVersareColumn, so the prefix in
    ''' the column property, not the position among the members, decides which cell is used.
    ''' </summary>
    Public Property I_DaVersare() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_DaVersareColumn), dt750_450.I_DaVersareColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_DaVersareColumn), value, dt750_450.I_DaVersareColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_DaVersare(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_DaVersareColumn), dt750_450.I_DaVersareColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_DaVersare() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_DaVersareColumn), dt750_450.Q_DaVersareColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_DaVersareColumn), value, dt750_450.Q_DaVersareColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Q_DaVersare(flag) reads the Q_ cell, not the I_DaVersare one declared just before.
    ''' </summary>
    Public ReadOnly Property Q_DaVersare(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_DaVersareColumn), dt750_450.Q_DaVersareColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' IIAccDL124_Calc is a Short code like the CalcCredIRES fields, but its setter stores any
    ''' value without a list check.
    ''' </summary>
    Public Property IIAccDL124_Calc() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.IIAccDL124_CalcColumn), dt750_450.IIAccDL124_CalcColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' No membership test here, so values such as 7 or -1 reach SetField unchanged.
        Me.SetField(Me.Item(dt750_450.IIAccDL124_CalcColumn), value, dt750_450.IIAccDL124_CalcColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' IIAccDL124 is the text counterpart of IIAccDL124_Calc, held in a separate column and written
    ''' as a plain string.
    ''' </summary>
    Public Property IIAccDL124() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_450.IIAccDL124Column), dt750_450.IIAccDL124Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(dt750_450.IIAccDL124Column), value, dt750_450.IIAccDL124Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Starts the W2_ accessors of this partial; W2_CreIRESDaRX is Long and follows the
    ''' False-by-default flag rule of the other Long amounts.
    ''' </summary>
    Public Property W2_CreIRESDaRX() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreIRESDaRXColumn), dt750_450.W2_CreIRESDaRXColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_CreIRESDaRXColumn), value, dt750_450.W2_CreIRESDaRXColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property W2_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreIRESDaRXColumn), dt750_450.W2_CreIRESDaRXColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property W2_CalcCredIRES() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.W2_CalcCredIRESColumn), dt750_450.W2_CalcCredIRESColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2", String).Contains(value.ToString()) Then
          ' Stores only when the value's text appears in "0|1|2"; 1 is stored, while 12 is refused
          ' because "12" is not a substring of the list.
          Me.SetField(Me.Item(dt750_450.W2_CalcCredIRESColumn), value, dt750_450.W2_CalcCredIRESColumn.ColumnName)
        Else
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_450")
        End If
      End Set
    End Property

    Public Property W2_CreDimAcc() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreDimAccColumn), dt750_450.W2_CreDimAccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_CreDimAccColumn), value, dt750_450.W2_CreDimAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property W2_CreDimAcc(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreDimAccColumn), dt750_450.W2_CreDimAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property W2_Calc_Acc() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.W2_Calc_AccColumn), dt750_450.W2_Calc_AccColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2|3|4", String).Contains(value.ToString()) Then
          ' Accepts 0 to 4, the same list as Q_CalcAcconti and W8_Calc_Acc; 4 is stored, while 5
          ' brings up the message instead.
          Me.SetField(Me.Item(dt750_450.W2_Calc_AccColumn), value, dt750_450.W2_Calc_AccColumn.ColumnName)
        Else
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna W2_Calc_Acc della tabella 750_450")
        End If
      End Set
    End Property

    ''' <summary>
    ''' W2_Imposta ends this partial; the remaining W2_ members, the Rid decimals and the strings,
    ''' are declared in the next partial declaration of the row.
    ''' </summary>
    Public Property W2_Imposta() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_ImpostaColumn), dt750_450.W2_ImpostaColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_ImpostaColumn), value, dt750_450.W2_ImpostaColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only flag form of W2_Imposta; it cannot be assigned, so writes go through the
    ''' parameterless property.
    ''' </summary>
    Public ReadOnly Property W2_Imposta(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_ImpostaColumn), dt750_450.W2_ImpostaColumn.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class

Partial Public Class ds750_450
  Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

#Region " I_IAccDovRid "
        ''' <summary>
        ''' This partial uses the Me(column) default-indexer form and a two-argument GetFieldDec for
        ''' the read-write property, so no bolNegative flag is passed on plain reads.
        ''' </summary>
        Public Property I_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                ' SetField(Of Decimal) states the type argument outright, where the earlier
                ' partials let VB infer it from the value.
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IAccDovRidColumn), Value, Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag overload calls the three-argument GetFieldDec, the same helper shape as in the
        ''' previous partial.
        ''' </summary>
        Public ReadOnly Property I_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IIAccDovRid "
        ''' <summary>
        ''' Reads through I_IIAccDovRidColumn, not the I_IIAccDov_RidColumn used by I_IIAccDov_Rid;
        ''' the two names differ only by the underscore before Rid.
        ''' </summary>
        Public Property I_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IIAccDovRidColumn), Value, Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IAccDaVersRid "
        ''' <summary>
        ''' I_IAccDaVersRid and I_IIAccDaVersRid complete the four I_ Rid decimals, each with a
        ''' setter and a getter that takes the flag.
        ''' </summary>
        Public Property I_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IAccDaVersRidColumn), Value, Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IIAccDaVersRid "
        Public Property I_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Value, Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDaVer_Vers "
        ''' <summary>
        ''' Text field with no flag overload, because GetFieldString takes only the cell value and
        ''' the column name.
        ''' </summary>
        Public Property Q_IAccDaVer_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_IAccDaVer_VersColumn), Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField(Of String) receives Nothing as readily as any text; the base helper
                ' determines how an empty or absent value is stored.
                Me.SetField(Of String)(Me(Me.dt750_450.Q_IAccDaVer_VersColumn), Value, Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_Ridetermina_I "
        Public Property Q_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_Ridetermina_IColumn), Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.Q_Ridetermina_IColumn), Value, Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_Ridetermina "
        ''' <summary>
        ''' Q_Ridetermina is a separate column from Q_Ridetermina_I above; both are plain strings
        ''' with no list of admitted values.
        ''' </summary>
        Public Property Q_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_RideterminaColumn), Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.Q_RideterminaColumn), Value, Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_AccRid "
        ''' <summary>
        ''' The Q_ group carries AccRid, which the I_ group lacks, and then repeats the four I_
        ''' decimal field names against bridator own columns.
        ''' </summary>
        Public Property Q_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_AccRidColumn), Value, Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Flag overload of Q_AccRid, forwarding bolNegative to the three-argument GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDovRid "
        ''' <summary>
        ''' Q_IAccDovRid matches I_IAccDovRid in name and type but uses the Q_ column, so writing
        ''' one leaves the other untouched.
        ''' </summary>
        Public Property Q_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IAccDovRidColumn), Value, Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IIAccDovRid "
        Public Property Q_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IIAccDovRidColumn), Value, Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDaVersRid "
        Public Property Q_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Value, Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IIAccDaVersRid "
        ''' <summary>
        ''' Q_IIAccDaVersRid closes the Q_ Rid set, and the W2_ set that follows repeats all five
        ''' names.
        ''' </summary>
        Public Property Q_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Value, Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDaVers_Vers "
        ''' <summary>
        ''' The W2_ and W_ groups spell this field IAccDaVers_Vers, while the Q_ group uses
        ''' IAccDaVer_Vers. The table's column properties use the same spellings, so each lookup has
        ''' to match bridator group exactly.
        ''' </summary>
        Public Property W2_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_IAccDaVers_VersColumn), Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_IAccDaVers_VersColumn), Value, Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_Ridetermina_I "
        ''' <summary>
        ''' W2_Ridetermina_I and W2_Ridetermina are string fields like their Q_ namesakes, each on
        ''' its own W2_ column.
        ''' </summary>
        Public Property W2_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_Ridetermina_IColumn), Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_Ridetermina_IColumn), Value, Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_Ridetermina "
        Public Property W2_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_RideterminaColumn), Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_RideterminaColumn), Value, Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_AccRid "
        ''' <summary>
        ''' The W2_ decimal fields mirror the Q_ ones one for one, each with bridator own column. A value
        ''' set through a Q_ property does not show up in the matching W2_ property.
        ''' </summary>
        Public Property W2_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_AccRidColumn), Value, Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDovRid "
        ''' <summary>
        ''' The W2_ Rid decimals after W2_AccRid share its shape of two getters and one setter,
        ''' keyed by the W2_ column properties.
        ''' </summary>
        Public Property W2_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IAccDovRidColumn), Value, Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IIAccDovRid "
        Public Property W2_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IIAccDovRidColumn), Value, Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDaVersRid "
        Public Property W2_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Value, Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IIAccDaVersRid "
        ''' <summary>
        ''' Last W2_ Rid field; the W_ group that follows uses the same names with the
        ''' single-character prefix.
        ''' </summary>
        Public Property W2_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Value, Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W_IAccDaVers_Vers "
        ''' <summary>
        ''' W_IAccDaVers_Vers uses the same spelling as the W2_ field, so only the prefix separates
        ''' these two string columns.
        ''' </summary>
        Public Property W_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_IAccDaVers_VersColumn), Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_IAccDaVers_VersColumn), Value, Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_Ridetermina_I "
        ''' <summary>
        ''' W_Ridetermina_I and W_Ridetermina are string fields with no value list, each on its own
        ''' W_ column.
        ''' </summary>
        Public Property W_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_Ridetermina_IColumn), Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_Ridetermina_IColumn), Value, Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_Ridetermina "
        Public Property W_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_RideterminaColumn), Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_RideterminaColumn), Value, Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_AccRid "
        ''' <summary>
        ''' W_AccRid begins the W_ Rid decimals, and W_IAccDovRid below has its flag overload in the
        ''' next partial declaration of the row.
        ''' </summary>
        Public Property W_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_AccRidColumn), Value, Me.dt750_450.W_AccRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W_IAccDovRid "
        ''' <summary>
        ''' The read-write W_IAccDovRid sits here while its flag overload is declared in the
        ''' following partial; VB joins the partial declarations, so the two still overload each
        ''' other.
        ''' </summary>
        Public Property W_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IAccDovRidColumn), Value, Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Set
        End Property
#End Region

    End Class

End Class

Partial Public Class ds750_450
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Overloads W_IAccDovRid from the previous partial declaration and forwards the caller's
        ''' flag to the three-argument GetFieldDec.
        ''' </summary>
        Public ReadOnly Property W_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IIAccDovRid() As Decimal
            Get
                ' This partial passes False explicitly to the three-argument GetFieldDec, where
                ' the previous one called the two-argument form.
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDovRidColumn), Me.dt750_450.W_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set
                ' A Set with no parameter list receives the new value in the implicit Value
                ' variable.
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IIAccDovRidColumn), Value, Me.dt750_450.W_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDovRidColumn), Me.dt750_450.W_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W_IAccDaVersRid and W_IIAccDaVersRid each come as a read-write property plus a flag
        ''' overload, declared side by side in this partial.
        ''' </summary>
        Public Property W_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDaVersRidColumn), Me.dt750_450.W_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IAccDaVersRidColumn), Value, Me.dt750_450.W_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDaVersRidColumn), Me.dt750_450.W_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Value, Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SimulaRide() As Short
            Get
                ' Read back through GetFieldShort; the list check applies only to writes made
                ' through this property.
                Return Me.GetFieldShort(Me(Me.dt750_450.SimulaRideColumn), Me.dt750_450.SimulaRideColumn.ColumnName)
            End Get
            Set
                ' The new value is accepted only if bridator text appears in this list. A rejected
                ' value shows a warning box and leaves the stored field as it was; no exception is
                ' raised. Callers cannot tell from the setter alone whether the write happened.
                Dim strVal As String = "0|1|2"
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SimulaRide della tabella 750_450", Value.ToString))
                Else
                    ' Stored as Int16, the CLR name for Short, so the explicit type argument
                    ' matches the property type.
                    Me.SetField(Of Int16)(Me(Me.dt750_450.SimulaRideColumn), Value, Me.dt750_450.SimulaRideColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' W8_CreIRESDaRX starts the W8_ accessors; the Long amounts here use SetField(Of Int64),
        ''' the CLR name for Long.
        ''' </summary>
        Public Property W8_CreIRESDaRX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Value, Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The CalcCredIRES code of the W8_ group uses the same three-value list as the Q_ and W2_
        ''' versions.
        ''' </summary>
        Public Property W8_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_450.W8_CalcCredIRESColumn), Me.dt750_450.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                Dim strVal As String = "0|1|2"
                ' Example: 2 becomes "2", which is found in "0|1|2", and is stored; 3 is not
                ' found, so the message appears and the cell is not written.
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_450", Value.ToString))
                Else
                    Me.SetField(Of Int16)(Me(Me.dt750_450.W8_CalcCredIRESColumn), Value, Me.dt750_450.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W8_CreDimAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreDimAccColumn), Me.dt750_450.W8_CreDimAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_CreDimAccColumn), Value, Me.dt750_450.W8_CreDimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreDimAccColumn), Me.dt750_450.W8_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_Calc_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_450.W8_Calc_AccColumn), Me.dt750_450.W8_Calc_AccColumn.ColumnName)
            End Get
            Set
                ' Local list of the five admitted codes; 0 to 4 pass, and any other Short,
                ' negatives included, fails the Contains test.
                Dim strVal As String = "0|1|2|3|4"
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_Calc_Acc della tabella 750_450", Value.ToString))
                Else
                    Me.SetField(Of Int16)(Me(Me.dt750_450.W8_Calc_AccColumn), Value, Me.dt750_450.W8_Calc_AccColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' W8_Imposta is Long and written with SetField(Of Int64), the same type as Q_Imposta and
        ''' W2_Imposta.
        ''' </summary>
        Public Property W8_Imposta() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_ImpostaColumn), Me.dt750_450.W8_ImpostaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_ImpostaColumn), Value, Me.dt750_450.W8_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_ImpostaColumn), Me.dt750_450.W8_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_AccTot begins the W8_ Decimal amounts, each with a read-write property that passes
        ''' False and a read-only overload that forwards bolNegative.
        ''' </summary>
        Public Property W8_AccTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccTotColumn), Me.dt750_450.W8_AccTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_AccTotColumn), Value, Me.dt750_450.W8_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccTotColumn), Me.dt750_450.W8_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_IAcc and W8_IIAcc, with their DaVers companions below, share base names with W_
        ''' columns but sit on W8_ columns of their own.
        ''' </summary>
        Public Property W8_IAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccColumn), Me.dt750_450.W8_IAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccColumn), Value, Me.dt750_450.W8_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccColumn), Me.dt750_450.W8_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IAccDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersColumn), Me.dt750_450.W8_IAccDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDaVersColumn), Value, Me.dt750_450.W8_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersColumn), Me.dt750_450.W8_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccColumn), Me.dt750_450.W8_IIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccColumn), Value, Me.dt750_450.W8_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccColumn), Me.dt750_450.W8_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAccDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersColumn), Me.dt750_450.W8_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccDaVersColumn), Value, Me.dt750_450.W8_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersColumn), Me.dt750_450.W8_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' String field, so unlike its Decimal neighbours it has no bolNegative overload.
        ''' </summary>
        Public Property W8_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_IAccDaVers_VersColumn), Me.dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_IAccDaVers_VersColumn), Value, Me.dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' W8_IrpCre is Decimal here, read through GetFieldDec rather than the Long helper used for
        ''' W8_Imposta.
        ''' </summary>
        Public Property W8_IrpCre() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IrpCreColumn), Me.dt750_450.W8_IrpCreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IrpCreColumn), Value, Me.dt750_450.W8_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IrpCreColumn), Me.dt750_450.W8_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_DaVersare is Decimal with the usual flag overload, the same pattern as the I_ and Q_
        ''' DaVersare amounts.
        ''' </summary>
        Public Property W8_DaVersare() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_DaVersareColumn), Me.dt750_450.W8_DaVersareColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_DaVersareColumn), Value, Me.dt750_450.W8_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_DaVersareColumn), Me.dt750_450.W8_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_Ridetermina_I and W8_Ridetermina are the W8_ string pair, written with SetField(Of
        ''' String) and no value list.
        ''' </summary>
        Public Property W8_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_Ridetermina_IColumn), Me.dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_Ridetermina_IColumn), Value, Me.dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property W8_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_RideterminaColumn), Me.dt750_450.W8_RideterminaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_RideterminaColumn), Value, Me.dt750_450.W8_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' W8_AccRid begins the W8_ Rid decimals, the last of the five Rid sets in this row.
        ''' </summary>
        Public Property W8_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccRidColumn), Me.dt750_450.W8_AccRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_AccRidColumn), Value, Me.dt750_450.W8_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccRidColumn), Me.dt750_450.W8_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_IAccDovRid and W8_IIAccDovRid pass False on the plain read and forward the caller's
        ''' flag on the overload.
        ''' </summary>
        Public Property W8_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDovRidColumn), Me.dt750_450.W8_IAccDovRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDovRidColumn), Value, Me.dt750_450.W8_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDovRidColumn), Me.dt750_450.W8_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDovRidColumn), Me.dt750_450.W8_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccDovRidColumn), Value, Me.dt750_450.W8_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDovRidColumn), Me.dt750_450.W8_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_IAccDaVersRid has only its read-write form in this partial; its flag overload is
        ''' declared in the next partial of the row.
        ''' </summary>
        Public Property W8_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Value, Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_450
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' The square brackets escape the identifier without changing it, so this is still the
        ''' W8_IAccDaVersRid overload paired with the property of the previous partial.
        ''' </summary>
        Public ReadOnly Property [W8_IAccDaVersRid](bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' W8_IIAccDaVersRid closes the W8_ Rid set, and its setter lets VB infer the SetField type
        ''' argument from the Decimal value.
        ''' </summary>
        Public Property [W8_IIAccDaVersRid]() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                ' The lower-case value is the same implicit Value, because VB identifiers ignore
                ' case.
                MyBase.SetField(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), value, Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property [W8_IIAccDaVersRid](bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Sys_NumArc is the third key part used by FindByKey, so changing it on an attached row
        ''' changes which key finds the row, and when a primary key is set a duplicate raises
        ''' ConstraintException.
        ''' </summary>
        Public Property [Sys_NumArc]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_450.Sys_NumArcColumn), Me.dt750_450.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.Sys_NumArcColumn), value, Me.dt750_450.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Sys_Identity is read as Integer through GetFieldInt and written through SetField without
        ''' a type argument, which VB infers as Integer from the value.
        ''' </summary>
        Public Property [Sys_Identity]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_450.Sys_IdentityColumn), Me.dt750_450.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.Sys_IdentityColumn), value, Me.dt750_450.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Sys_NumDic uses the same pair of Integer helpers as Sys_Identity.
        ''' </summary>
        Public Property [Sys_NumDic]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_450.Sys_NumDicColumn), Me.dt750_450.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                ' As in Sys_Identity, the type argument of SetField is inferred as Integer from
                ' value.
                MyBase.SetField(Me(Me.dt750_450.Sys_NumDicColumn), value, Me.dt750_450.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
