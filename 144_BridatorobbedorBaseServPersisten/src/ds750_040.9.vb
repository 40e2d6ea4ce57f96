Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits DataSetBase
    
    Partial Public Class _750_040Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount follows one pattern: a read-write property with no arguments and a read-only
        ''' overload that takes bolNegative. The getter, the setter and the overload must all name
        ''' the same column object and the same ColumnName. Otherwise one form reads or writes a
        ''' different field, and nothing reports an error.
        ''' </summary>
        Public Property CompProfArtc1() As Long
            Get
                ' The column is passed twice: once to fetch the row value through Me(column) and
                ' once by name for the helper. Both must come from the same column, or the value
                ' and the name no longer match.
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc1Column), Me.dt750_040.CompProfArtc1Column.ColumnName, False)
            End Get
            Set
                ' Amounts are whole numbers. Because Option Strict is Off, a caller can assign a
                ' fractional value, which is converted to Long with round-half-to-even before it
                ' gets here. For example, 12.5 is stored as 12 and 13.5 as 14, so round explicitly
                ' first if another rule is wanted.
                Me.SetField(Me(Me.dt750_040.CompProfArtc1Column), value, Me.dt750_040.CompProfArtc1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only overload hands the caller's bolNegative straight to GetFieldlong. The
        ''' parameterless getter passes False, so CompProfArtc1 and CompProfArtc1(False) make the
        ''' same call. Writing is possible only through the parameterless form.
        ''' </summary>
        Public ReadOnly Property CompProfArtc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc1Column), Me.dt750_040.CompProfArtc1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RettCompensi is bridator own column. It is not worked out here from CompProfArtc1 or
        ''' CompProfArtc2, so changing those leaves it as it is.
        ''' </summary>
        Public Property RettCompensi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RettCompensiColumn), Me.dt750_040.RettCompensiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.RettCompensiColumn), value, Me.dt750_040.RettCompensiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RettCompensi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RettCompensiColumn), Me.dt750_040.RettCompensiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CompProfArtc2 has bridator own column, separate from CompProfArtc1. Writing one never touches
        ''' the other.
        ''' </summary>
        Public Property CompProfArtc2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc2Column), Me.dt750_040.CompProfArtc2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CompProfArtc2Column), value, Me.dt750_040.CompProfArtc2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompProfArtc2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc2Column), Me.dt750_040.CompProfArtc2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CostiAttEsRE, CostiAttEsRettc1 and CostiAttEs are three independent columns. None is
        ''' derived from the others in this row, so a caller that needs them consistent must set
        ''' each one.
        ''' </summary>
        Public Property CostiAttEsRE() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsREColumn), Me.dt750_040.CostiAttEsREColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsREColumn), value, Me.dt750_040.CostiAttEsREColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEsRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsREColumn), Me.dt750_040.CostiAttEsREColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAttEsRettc1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsRettc1Column), Me.dt750_040.CostiAttEsRettc1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsRettc1Column), value, Me.dt750_040.CostiAttEsRettc1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEsRettc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsRettc1Column), Me.dt750_040.CostiAttEsRettc1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAttEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsColumn), Me.dt750_040.CostiAttEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsColumn), value, Me.dt750_040.CostiAttEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsColumn), Me.dt750_040.CostiAttEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdArti stands alone and is not part of the numbered ValProd grid that follows.
        ''' </summary>
        Public Property ValProdArti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdArtiColumn), Me.dt750_040.ValProdArtiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdArtiColumn), value, Me.dt750_040.ValProdArtiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdArti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdArtiColumn), Me.dt750_040.ValProdArtiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdS1C1 through ValProdS4C3 use one numbering, S1 to S4 by C1 to C3, which gives
        ''' twelve pairs of accessors. Adding a cell means adding both properties and a matching
        ''' column on the table.
        ''' </summary>
        Public Property ValProdS1C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C1Column), Me.dt750_040.ValProdS1C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C1Column), value, Me.dt750_040.ValProdS1C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C1Column), Me.dt750_040.ValProdS1C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS1C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C2Column), Me.dt750_040.ValProdS1C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C2Column), value, Me.dt750_040.ValProdS1C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C2Column), Me.dt750_040.ValProdS1C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS1C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C3Column), Me.dt750_040.ValProdS1C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C3Column), value, Me.dt750_040.ValProdS1C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C3Column), Me.dt750_040.ValProdS1C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S2 group repeats the S1 layout. Only the column referenced changes, so check the
        ''' digits when copying a block.
        ''' </summary>
        Public Property ValProdS2C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C1Column), Me.dt750_040.ValProdS2C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C1Column), value, Me.dt750_040.ValProdS2C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C1Column), Me.dt750_040.ValProdS2C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS2C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C2Column), Me.dt750_040.ValProdS2C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C2Column), value, Me.dt750_040.ValProdS2C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C2Column), Me.dt750_040.ValProdS2C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS2C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C3Column), Me.dt750_040.ValProdS2C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C3Column), value, Me.dt750_040.ValProdS2C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C3Column), Me.dt750_040.ValProdS2C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S3 group has the same layout. A digit copied wrongly here would bind to an existing
        ''' S1 or S2 column and compile without complaint.
        ''' </summary>
        Public Property ValProdS3C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C1Column), Me.dt750_040.ValProdS3C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C1Column), value, Me.dt750_040.ValProdS3C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C1Column), Me.dt750_040.ValProdS3C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS3C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C2Column), Me.dt750_040.ValProdS3C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C2Column), value, Me.dt750_040.ValProdS3C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C2Column), Me.dt750_040.ValProdS3C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS3C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C3Column), Me.dt750_040.ValProdS3C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C3Column), value, Me.dt750_040.ValProdS3C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C3Column), Me.dt750_040.ValProdS3C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S4 group has the same layout as S1 to S3.
        ''' </summary>
        Public Property ValProdS4C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C1Column), Me.dt750_040.ValProdS4C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C1Column), value, Me.dt750_040.ValProdS4C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C1Column), Me.dt750_040.ValProdS4C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C2Column), Me.dt750_040.ValProdS4C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C2Column), value, Me.dt750_040.ValProdS4C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C2Column), Me.dt750_040.ValProdS4C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C3Column), Me.dt750_040.ValProdS4C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C3Column), value, Me.dt750_040.ValProdS4C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C3Column), Me.dt750_040.ValProdS4C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdS4MIIC1 to ValProdS4MIIC3 are three further columns next to the S4 ones. They are
        ''' separate fields from ValProdS4C1 to ValProdS4C3, and writing one set does not change the
        ''' other.
        ''' </summary>
        Public Property ValProdS4MIIC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC1Column), Me.dt750_040.ValProdS4MIIC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC1Column), value, Me.dt750_040.ValProdS4MIIC1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with every overload here, bolNegative is only passed through. What it changes in the
        ''' returned value is decided by GetFieldlong, not by this row.
        ''' </summary>
        Public ReadOnly Property ValProdS4MIIC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC1Column), Me.dt750_040.ValProdS4MIIC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4MIIC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC2Column), Me.dt750_040.ValProdS4MIIC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC2Column), value, Me.dt750_040.ValProdS4MIIC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4MIIC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC2Column), Me.dt750_040.ValProdS4MIIC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4MIIC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC3Column), Me.dt750_040.ValProdS4MIIC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC3Column), value, Me.dt750_040.ValProdS4MIIC3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last amount in the row. A new amount needs the same pair of accessors and a
        ''' column on the table under the same name.
        ''' </summary>
        Public ReadOnly Property ValProdS4MIIC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC3Column), Me.dt750_040.ValProdS4MIIC3Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
