Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " IMP_072DataTable "

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The parameterless getter is the same read as the overload with bolNegative set to False.
        ''' Values can only be set through this form, because the overloads that take bolNegative
        ''' are read-only.
        ''' </summary>
        Public Property AmmNoDedBeniNoMat() As Int64
            Get
                ' The raw column value is fetched first so that GetFieldlong works on what the row
                ' currently holds. The row is indexed by the column object, not by bridator name.
                Dim objValue As Object = Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn)
                ' In Visual Basic, assigning to the property name sets the return value without
                ' leaving the getter, so the write-back on the next line still runs.
                AmmNoDedBeniNoMat = Me.GetFieldlong(objValue, dtIMP_072.AmmNoDedBeniNoMatColumn.ColumnName, False)
                ' The getter writes objValue back into the column after the conversion, so every
                ' read of this property is also an assignment to the row. That assignment goes
                ' through the row indexer like any other write and raises the table's column
                ' change events. Keep this in mind before reading these properties inside such
                ' handlers. Dropping this line changes what the column holds whenever GetFieldlong
                ' leaves objValue different from what was read.
                Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                ' The current column value is read before the set so that SetField receives it
                ' together with the new value and the column name.
                Dim objValue As Object = Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn)
                Me.SetField(objValue, value, dtIMP_072.AmmNoDedBeniNoMatColumn.ColumnName)
                ' The column ends up holding whatever SetField leaves in objValue. The incoming
                ' value is never assigned to the row directly.
                Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Reads the same column as the parameterless AmmNoDedBeniNoMat. The only difference is
        ''' that bolNegative is passed to GetFieldlong unchanged. There is no setter that takes
        ''' bolNegative.
        ''' </summary>
        Public ReadOnly Property AmmNoDedBeniNoMat(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn)
                AmmNoDedBeniNoMat = Me.GetFieldlong(objValue, dtIMP_072.AmmNoDedBeniNoMatColumn.ColumnName, bolNegative)
                ' Even this read-only overload assigns the column again, so it has the same side
                ' effect on the row as the plain getter.
                Me(Me.dtIMP_072.AmmNoDedBeniNoMatColumn) = objValue
            End Get
        End Property

        ''' <summary>
        ''' From here on every Int64 column repeats the pattern of AmmNoDedBeniNoMat: read the
        ''' column, pass it through GetFieldlong or SetField, then write objValue back. Any change
        ''' to that pattern has to be made in every property, including the bolNegative overloads,
        ''' or reads and writes will behave differently per column.
        ''' </summary>
        Public Property BeniInf516Euro() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.BeniInf516EuroColumn)
                BeniInf516Euro = Me.GetFieldlong(objValue, dtIMP_072.BeniInf516EuroColumn.ColumnName, False)
                Me(Me.dtIMP_072.BeniInf516EuroColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.BeniInf516EuroColumn)
                Me.SetField(objValue, value, dtIMP_072.BeniInf516EuroColumn.ColumnName)
                Me(Me.dtIMP_072.BeniInf516EuroColumn) = objValue
            End Set
        End Property

        ''' <summary>
        ''' The bolNegative overloads all take the column from the same DataTable field as their
        ''' parameterless pair. When adding a column, both forms must point at the same column
        ''' property.
        ''' </summary>
        Public ReadOnly Property BeniInf516Euro(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.BeniInf516EuroColumn)
                BeniInf516Euro = Me.GetFieldlong(objValue, dtIMP_072.BeniInf516EuroColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.BeniInf516EuroColumn) = objValue
            End Get
        End Property

        Public Property SpeRappInded() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappIndedColumn)
                SpeRappInded = Me.GetFieldlong(objValue, dtIMP_072.SpeRappIndedColumn.ColumnName, False)
                Me(Me.dtIMP_072.SpeRappIndedColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappIndedColumn)
                Me.SetField(objValue, value, dtIMP_072.SpeRappIndedColumn.ColumnName)
                Me(Me.dtIMP_072.SpeRappIndedColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeRappInded(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappIndedColumn)
                SpeRappInded = Me.GetFieldlong(objValue, dtIMP_072.SpeRappIndedColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeRappIndedColumn) = objValue
            End Get
        End Property

        Public Property SpeRappDed100() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappDed100Column)
                SpeRappDed100 = Me.GetFieldlong(objValue, dtIMP_072.SpeRappDed100Column.ColumnName, False)
                Me(Me.dtIMP_072.SpeRappDed100Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappDed100Column)
                Me.SetField(objValue, value, dtIMP_072.SpeRappDed100Column.ColumnName)
                Me(Me.dtIMP_072.SpeRappDed100Column) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeRappDed100(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeRappDed100Column)
                SpeRappDed100 = Me.GetFieldlong(objValue, dtIMP_072.SpeRappDed100Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeRappDed100Column) = objValue
            End Get
        End Property

        Public Property SpeDedParziale() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParzialeColumn)
                SpeDedParziale = Me.GetFieldlong(objValue, dtIMP_072.SpeDedParzialeColumn.ColumnName, False)
                Me(Me.dtIMP_072.SpeDedParzialeColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParzialeColumn)
                Me.SetField(objValue, value, dtIMP_072.SpeDedParzialeColumn.ColumnName)
                Me(Me.dtIMP_072.SpeDedParzialeColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeDedParziale(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParzialeColumn)
                SpeDedParziale = Me.GetFieldlong(objValue, dtIMP_072.SpeDedParzialeColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeDedParzialeColumn) = objValue
            End Get
        End Property

        Public Property SpeDedParziale75() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParziale75Column)
                SpeDedParziale75 = Me.GetFieldlong(objValue, dtIMP_072.SpeDedParziale75Column.ColumnName, False)
                Me(Me.dtIMP_072.SpeDedParziale75Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParziale75Column)
                Me.SetField(objValue, value, dtIMP_072.SpeDedParziale75Column.ColumnName)
                Me(Me.dtIMP_072.SpeDedParziale75Column) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeDedParziale75(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeDedParziale75Column)
                SpeDedParziale75 = Me.GetFieldlong(objValue, dtIMP_072.SpeDedParziale75Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeDedParziale75Column) = objValue
            End Get
        End Property

        Public Property RicGestCaratt() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.RicGestCarattColumn)
                RicGestCaratt = Me.GetFieldlong(objValue, dtIMP_072.RicGestCarattColumn.ColumnName, False)
                Me(Me.dtIMP_072.RicGestCarattColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.RicGestCarattColumn)
                Me.SetField(objValue, value, dtIMP_072.RicGestCarattColumn.ColumnName)
                Me(Me.dtIMP_072.RicGestCarattColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property RicGestCaratt(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.RicGestCarattColumn)
                RicGestCaratt = Me.GetFieldlong(objValue, dtIMP_072.RicGestCarattColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.RicGestCarattColumn) = objValue
            End Get
        End Property

        Public Property QuoDedSpRappr() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.QuoDedSpRapprColumn)
                QuoDedSpRappr = Me.GetFieldlong(objValue, dtIMP_072.QuoDedSpRapprColumn.ColumnName, False)
                Me(Me.dtIMP_072.QuoDedSpRapprColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.QuoDedSpRapprColumn)
                Me.SetField(objValue, value, dtIMP_072.QuoDedSpRapprColumn.ColumnName)
                Me(Me.dtIMP_072.QuoDedSpRapprColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property QuoDedSpRappr(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.QuoDedSpRapprColumn)
                QuoDedSpRappr = Me.GetFieldlong(objValue, dtIMP_072.QuoDedSpRapprColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.QuoDedSpRapprColumn) = objValue
            End Get
        End Property

        Public Property SpeAlb() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbColumn)
                SpeAlb = Me.GetFieldlong(objValue, dtIMP_072.SpeAlbColumn.ColumnName, False)
                Me(Me.dtIMP_072.SpeAlbColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbColumn)
                Me.SetField(objValue, value, dtIMP_072.SpeAlbColumn.ColumnName)
                Me(Me.dtIMP_072.SpeAlbColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeAlb(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbColumn)
                SpeAlb = Me.GetFieldlong(objValue, dtIMP_072.SpeAlbColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeAlbColumn) = objValue
            End Get
        End Property

        Public Property SpeAlbDed75() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbDed75Column)
                SpeAlbDed75 = Me.GetFieldlong(objValue, dtIMP_072.SpeAlbDed75Column.ColumnName, False)
                Me(Me.dtIMP_072.SpeAlbDed75Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbDed75Column)
                Me.SetField(objValue, value, dtIMP_072.SpeAlbDed75Column.ColumnName)
                Me(Me.dtIMP_072.SpeAlbDed75Column) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeAlbDed75(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeAlbDed75Column)
                SpeAlbDed75 = Me.GetFieldlong(objValue, dtIMP_072.SpeAlbDed75Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeAlbDed75Column) = objValue
            End Get
        End Property

        Public Property SpeseNewCost() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeseNewCostColumn)
                SpeseNewCost = Me.GetFieldlong(objValue, dtIMP_072.SpeseNewCostColumn.ColumnName, False)
                Me(Me.dtIMP_072.SpeseNewCostColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.SpeseNewCostColumn)
                Me.SetField(objValue, value, dtIMP_072.SpeseNewCostColumn.ColumnName)
                Me(Me.dtIMP_072.SpeseNewCostColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property SpeseNewCost(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.SpeseNewCostColumn)
                SpeseNewCost = Me.GetFieldlong(objValue, dtIMP_072.SpeseNewCostColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.SpeseNewCostColumn) = objValue
            End Get
        End Property

        Public Property CostiInd() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.CostiIndColumn)
                CostiInd = Me.GetFieldlong(objValue, dtIMP_072.CostiIndColumn.ColumnName, False)
                Me(Me.dtIMP_072.CostiIndColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.CostiIndColumn)
                Me.SetField(objValue, value, dtIMP_072.CostiIndColumn.ColumnName)
                Me(Me.dtIMP_072.CostiIndColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property CostiInd(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.CostiIndColumn)
                CostiInd = Me.GetFieldlong(objValue, dtIMP_072.CostiIndColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.CostiIndColumn) = objValue
            End Get
        End Property

        ''' <summary>
        ''' String columns go through GetFieldString, which takes no bolNegative flag. For that
        ''' reason the code properties have no overload for negative handling.
        ''' </summary>
        Public Property RegForfSucc() As String
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.RegForfSuccColumn)
                ' Unlike the Int64 getters, no flag is passed here, but the value is still written
                ' back to the column on every read.
                RegForfSucc = Me.GetFieldString(objValue, dtIMP_072.RegForfSuccColumn.ColumnName)
                Me(Me.dtIMP_072.RegForfSuccColumn) = objValue
            End Get
            Set(ByVal value As String)
                Dim objValue As Object = Me(Me.dtIMP_072.RegForfSuccColumn)
                Me.SetField(objValue, value, dtIMP_072.RegForfSuccColumn.ColumnName)
                Me(Me.dtIMP_072.RegForfSuccColumn) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Codes and amounts live in separate columns: VarAumCod65 pairs with VarAumVal65, and
        ''' likewise 66, 79 and 80. Each setter touches only bridator own column, so a caller that
        ''' changes a code must set the matching amount itself, and the reverse.
        ''' </summary>
        Public Property VarAumCod65() As String
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumCod65Column)
                VarAumCod65 = Me.GetFieldString(objValue, dtIMP_072.VarAumCod65Column.ColumnName)
                Me(Me.dtIMP_072.VarAumCod65Column) = objValue
            End Get
            Set(ByVal value As String)
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumCod65Column)
                Me.SetField(objValue, value, dtIMP_072.VarAumCod65Column.ColumnName)
                Me(Me.dtIMP_072.VarAumCod65Column) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Amount paired with VarAumCod65. It is read and written independently of the code, so a
        ''' row can hold a code with a zero or unset amount.
        ''' </summary>
        Public Property VarAumVal65() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal65Column)
                VarAumVal65 = Me.GetFieldlong(objValue, dtIMP_072.VarAumVal65Column.ColumnName, False)
                Me(Me.dtIMP_072.VarAumVal65Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal65Column)
                Me.SetField(objValue, value, dtIMP_072.VarAumVal65Column.ColumnName)
                Me(Me.dtIMP_072.VarAumVal65Column) = objValue
            End Set
        End Property

        Public ReadOnly Property VarAumVal65(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal65Column)
                VarAumVal65 = Me.GetFieldlong(objValue, dtIMP_072.VarAumVal65Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.VarAumVal65Column) = objValue
            End Get
        End Property

        ''' <summary>
        ''' Second increase pair. Same rules as VarAumCod65 and VarAumVal65: code and amount are
        ''' stored and written separately.
        ''' </summary>
        Public Property VarAumCod66() As String
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumCod66Column)
                VarAumCod66 = Me.GetFieldString(objValue, dtIMP_072.VarAumCod66Column.ColumnName)
                Me(Me.dtIMP_072.VarAumCod66Column) = objValue
            End Get
            Set(ByVal value As String)
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumCod66Column)
                Me.SetField(objValue, value, dtIMP_072.VarAumCod66Column.ColumnName)
                Me(Me.dtIMP_072.VarAumCod66Column) = objValue
            End Set
        End Property

        Public Property VarAumVal66() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal66Column)
                VarAumVal66 = Me.GetFieldlong(objValue, dtIMP_072.VarAumVal66Column.ColumnName, False)
                Me(Me.dtIMP_072.VarAumVal66Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal66Column)
                Me.SetField(objValue, value, dtIMP_072.VarAumVal66Column.ColumnName)
                Me(Me.dtIMP_072.VarAumVal66Column) = objValue
            End Set
        End Property

        Public ReadOnly Property VarAumVal66(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarAumVal66Column)
                VarAumVal66 = Me.GetFieldlong(objValue, dtIMP_072.VarAumVal66Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.VarAumVal66Column) = objValue
            End Get
        End Property

        ''' <summary>
        ''' Decrease pairs follow the same layout as the increase pairs: a String code column and an
        ''' Int64 amount column, each with bridator own getter and setter.
        ''' </summary>
        Public Property VarDimCod79() As String
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimCod79Column)
                VarDimCod79 = Me.GetFieldString(objValue, dtIMP_072.VarDimCod79Column.ColumnName)
                Me(Me.dtIMP_072.VarDimCod79Column) = objValue
            End Get
            Set(ByVal value As String)
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimCod79Column)
                Me.SetField(objValue, value, dtIMP_072.VarDimCod79Column.ColumnName)
                Me(Me.dtIMP_072.VarDimCod79Column) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Amount paired with VarDimCod79. The property neither inverts bridator sign nor checks it
        ''' against the increase amounts; it applies only what GetFieldlong and SetField do.
        ''' </summary>
        Public Property VarDimVal79() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal79Column)
                VarDimVal79 = Me.GetFieldlong(objValue, dtIMP_072.VarDimVal79Column.ColumnName, False)
                Me(Me.dtIMP_072.VarDimVal79Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal79Column)
                Me.SetField(objValue, value, dtIMP_072.VarDimVal79Column.ColumnName)
                Me(Me.dtIMP_072.VarDimVal79Column) = objValue
            End Set
        End Property

        Public ReadOnly Property VarDimVal79(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal79Column)
                VarDimVal79 = Me.GetFieldlong(objValue, dtIMP_072.VarDimVal79Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.VarDimVal79Column) = objValue
            End Get
        End Property

        ''' <summary>
        ''' Second decrease pair. Same separation of code and amount as VarDimCod79 and VarDimVal79.
        ''' </summary>
        Public Property VarDimCod80() As String
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimCod80Column)
                VarDimCod80 = Me.GetFieldString(objValue, dtIMP_072.VarDimCod80Column.ColumnName)
                Me(Me.dtIMP_072.VarDimCod80Column) = objValue
            End Get
            Set(ByVal value As String)
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimCod80Column)
                Me.SetField(objValue, value, dtIMP_072.VarDimCod80Column.ColumnName)
                Me(Me.dtIMP_072.VarDimCod80Column) = objValue
            End Set
        End Property

        Public Property VarDimVal80() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal80Column)
                VarDimVal80 = Me.GetFieldlong(objValue, dtIMP_072.VarDimVal80Column.ColumnName, False)
                Me(Me.dtIMP_072.VarDimVal80Column) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal80Column)
                Me.SetField(objValue, value, dtIMP_072.VarDimVal80Column.ColumnName)
                Me(Me.dtIMP_072.VarDimVal80Column) = objValue
            End Set
        End Property

        Public ReadOnly Property VarDimVal80(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.VarDimVal80Column)
                VarDimVal80 = Me.GetFieldlong(objValue, dtIMP_072.VarDimVal80Column.ColumnName, bolNegative)
                Me(Me.dtIMP_072.VarDimVal80Column) = objValue
            End Get
        End Property

        ''' <summary>
        ''' The exemption amounts use the same Int64 pattern. Each one has bridator own column and does
        ''' not read or change the others.
        ''' </summary>
        Public Property EsenteDoc() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteDocColumn)
                EsenteDoc = Me.GetFieldlong(objValue, dtIMP_072.EsenteDocColumn.ColumnName, False)
                Me(Me.dtIMP_072.EsenteDocColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteDocColumn)
                Me.SetField(objValue, value, dtIMP_072.EsenteDocColumn.ColumnName)
                Me(Me.dtIMP_072.EsenteDocColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property EsenteDoc(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteDocColumn)
                EsenteDoc = Me.GetFieldlong(objValue, dtIMP_072.EsenteDocColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.EsenteDocColumn) = objValue
            End Get
        End Property

        Public Property EsenteNaviInt() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteNaviIntColumn)
                EsenteNaviInt = Me.GetFieldlong(objValue, dtIMP_072.EsenteNaviIntColumn.ColumnName, False)
                Me(Me.dtIMP_072.EsenteNaviIntColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteNaviIntColumn)
                Me.SetField(objValue, value, dtIMP_072.EsenteNaviIntColumn.ColumnName)
                Me(Me.dtIMP_072.EsenteNaviIntColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property EsenteNaviInt(ByVal bolNegative As Boolean) As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteNaviIntColumn)
                EsenteNaviInt = Me.GetFieldlong(objValue, dtIMP_072.EsenteNaviIntColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_072.EsenteNaviIntColumn) = objValue
            End Get
        End Property

        ''' <summary>
        ''' Only the parameterless form is defined for this column. A read here always passes False
        ''' to GetFieldlong, and callers cannot ask for bolNegative handling on EsenteNaviIntPlus.
        ''' </summary>
        Public Property EsenteNaviIntPlus() As Int64
            Get
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteNaviIntPlusColumn)
                ' As with every other getter in this row, the column is assigned again after the
                ' conversion, so reading EsenteNaviIntPlus also writes to the row.
                EsenteNaviIntPlus = Me.GetFieldlong(objValue, dtIMP_072.EsenteNaviIntPlusColumn.ColumnName, False)
                Me(Me.dtIMP_072.EsenteNaviIntPlusColumn) = objValue
            End Get
            Set(ByVal value As Int64)
                Dim objValue As Object = Me(Me.dtIMP_072.EsenteNaviIntPlusColumn)
                Me.SetField(objValue, value, dtIMP_072.EsenteNaviIntPlusColumn.ColumnName)
                Me(Me.dtIMP_072.EsenteNaviIntPlusColumn) = objValue
            End Set
        End Property

    End Class

#End Region

End Class
