Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' Read-only, sign-option read of AVI13Decre. bolNegative goes to GetFieldlong unchanged,
        ''' so how the sign is turned depends entirely on that helper.
        ''' </summary>
        Public ReadOnly Property AVI13Decre(ByVal bolNegative As Boolean) As Long
            Get
                ' The row is indexed by the DataColumn object, not by bridator name, so the lookup does
                ' not depend on the name string. The name is passed only to the helper.
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13DecreColumn
                ' A cell holding no value comes back from the row indexer as DBNull.Value, not
                ' Nothing, so the helper receives DBNull for empty cells.
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                ' objData is stored back after the helper has seen it, so the cell keeps whatever
                ' the helper left in objData. A read is therefore also a write to the row:
                ' ColumnChanging and ColumnChanged fire, and a column marked ReadOnly throws here
                ' on a plain read.
                Me(dcCol) = objData
                ' The returned number comes from the helper, not from the cell just written back,
                ' so the two can differ if the helper adjusts one and not the other.
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVI13Ricla. Bridator getter always passes False for bolNegative, so
        ''' reading AVI13Ricla gives the same number as AVI13Ricla(False).
        ''' </summary>
        Public Property AVI13Ricla() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13RiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                ' A setter follows the same order as a getter: read the current cell, let SetField
                ' work on it, then write it back.
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13RiclaColumn
                Dim objData As Object = Me(dcCol)
                ' The new value is not assigned to the cell directly. The cell ends up holding
                ' whatever objData contains after SetField returns, so SetField is what decides
                ' the stored value.
                SetField(objData, value, dcCol.ColumnName)
                ' Like the getter's write-back, this raises the column-change events and fails on
                ' a ReadOnly column.
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' The sign-option overload shares bridator name with the read/write property; VB tells them
        ''' apart by the argument. Being ReadOnly, it cannot be used as an assignment target.
        ''' </summary>
        Public ReadOnly Property AVI13Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13RiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITot, with the same read-tidy-write-back steps as AVI13Ricla. The
        ''' getter always passes False for bolNegative.
        ''' </summary>
        Public Property AVITot() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITot. Passing False gives the same result as the parameterless
        ''' getter.
        ''' </summary>
        Public ReadOnly Property AVITot(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of Q_AVITot. Reading it writes the cell back too, so even a read can
        ''' mark the row as touched.
        ''' </summary>
        Public Property Q_AVITot() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVITotColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVITotColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of Q_AVITot. bolNegative is passed through unchanged.
        ''' </summary>
        Public ReadOnly Property Q_AVITot(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVITotColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITotAttr. The stored value is whatever SetField leaves in objData.
        ''' </summary>
        Public Property AVITotAttr() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAttrColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITotAttr.
        ''' </summary>
        Public ReadOnly Property AVITotAttr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITotAltreDest.
        ''' </summary>
        Public Property AVITotAltreDest() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAltreDestColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITotAltreDest.
        ''' </summary>
        Public ReadOnly Property AVITotAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITotIncre.
        ''' </summary>
        Public Property AVITotIncre() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotIncreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotIncreColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITotIncre.
        ''' </summary>
        Public ReadOnly Property AVITotIncre(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotIncreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITotDecre. Bridator getter always passes False, unlike AVI13Decre, which
        ''' is read only through bridator sign-option form.
        ''' </summary>
        Public Property AVITotDecre() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotDecreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotDecreColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITotDecre.
        ''' </summary>
        Public ReadOnly Property AVITotDecre(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotDecreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVITotRicla.
        ''' </summary>
        Public Property AVITotRicla() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotRiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotRiclaColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVITotRicla.
        ''' </summary>
        Public ReadOnly Property AVITotRicla(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVITotRiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of DiffArro. Values are Long on both sides, so there is no fractional
        ''' part in what the property returns or accepts.
        ''' </summary>
        Public Property DiffArro() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.DiffArroColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.DiffArroColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of DiffArro.
        ''' </summary>
        Public ReadOnly Property DiffArro(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.DiffArroColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVI13Altro.
        ''' </summary>
        Public Property AVI13Altro() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13AltroColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13AltroColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVI13Altro.
        ''' </summary>
        Public ReadOnly Property AVI13Altro(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVI13AltroColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVII. Each property reads and writes only bridator own column, so setting
        ''' one amount never changes another here.
        ''' </summary>
        Public Property AVII() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVII.
        ''' </summary>
        Public ReadOnly Property AVII(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of Q_AVII.
        ''' </summary>
        Public Property Q_AVII() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of Q_AVII.
        ''' </summary>
        Public ReadOnly Property Q_AVII(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIAttr.
        ''' </summary>
        Public Property AVIIAttr() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAttrColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIAttr.
        ''' </summary>
        Public ReadOnly Property AVIIAttr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIAltreDest.
        ''' </summary>
        Public Property AVIIAltreDest() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIAltreDest.
        ''' </summary>
        Public ReadOnly Property AVIIAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIIncre.
        ''' </summary>
        Public Property AVIIIncre() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIncreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIncreColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIIncre.
        ''' </summary>
        Public ReadOnly Property AVIIIncre(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIncreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIDecre.
        ''' </summary>
        Public Property AVIIDecre() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIDecreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIDecreColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIDecre.
        ''' </summary>
        Public ReadOnly Property AVIIDecre(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIDecreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIRicla.
        ''' </summary>
        Public Property AVIIRicla() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIRiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIRiclaColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIRicla.
        ''' </summary>
        Public ReadOnly Property AVIIRicla(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIRiclaColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIII.
        ''' </summary>
        Public Property AVIII() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIII.
        ''' </summary>
        Public ReadOnly Property AVIII(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of Q_AVIII.
        ''' </summary>
        Public Property Q_AVIII() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIIColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of Q_AVIII.
        ''' </summary>
        Public ReadOnly Property Q_AVIII(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.Q_AVIIIColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIIAttr.
        ''' </summary>
        Public Property AVIIIAttr() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAttrColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIIAttr.
        ''' </summary>
        Public ReadOnly Property AVIIIAttr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAttrColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIIAltreDest.
        ''' </summary>
        Public Property AVIIIAltreDest() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

        ''' <summary>
        ''' Sign-option read of AVIIIAltreDest.
        ''' </summary>
        Public ReadOnly Property AVIIIAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIAltreDestColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, bolNegative)
                Me(dcCol) = objData
                Return IData
            End Get
        End Property

        ''' <summary>
        ''' Read/write form of AVIIIIncre. The getter always passes False for bolNegative, and a
        ''' read writes the cell back like every other getter here.
        ''' </summary>
        Public Property AVIIIIncre() As Long
            Get
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIIncreColumn
                Dim objData As Object = Me(dcCol)
                Dim IData As Long = GetFieldlong(objData, dcCol.ColumnName, False)
                Me(dcCol) = objData
                Return IData
            End Get
            Set(ByVal value As Long)
                Dim dcCol As System.Data.DataColumn : dcCol = dtBIL_006.AVIIIIncreColumn
                Dim objData As Object = Me(dcCol)
                SetField(objData, value, dcCol.ColumnName)
                Me(dcCol) = objData
            End Set
        End Property

    End Class

End Class
