/*
 * Carries IdAzienda, Anno and Progressivo with the SY016 columns as a bindable object whose
 * setters store then notify. It also adds a column-name indexer that returns a fixed message when
 * one of those three identifiers is 0. Every read of the indexer recomputes IsValid from all three
 * identifiers, so IsValid reflects them as of the last read, whatever column was asked for.
 */
using System;
using Libreria;

namespace DichiarazioniAnnuali.Model;

/// <summary>
/// The setters never call the indexer, so IsValid changes only when the indexer is read.
/// </summary>
public class Quadrosyesteri : ZENRELORModel
{
    
    private int id;

    private short idazienda;
    
    private int anno;
    
    private string sy016001;
    
    /// <summary>
    /// progressivo is a non-nullable int, so an unassigned value reads 0 and fails the indexer's
    /// check.
    /// </summary>
    private int progressivo;

    private string sy016002;
    
    private string sy016003;

    /// <summary>
    /// sy016004 is the only date column and may be null.
    /// </summary>
    private DateTime? sy016004;
    
    private string sy016005;
    
    private string sy016006;
    
    private string sy016007;
    
    private string sy016008;
    
    private string sy016009;
    
    private decimal? sy016010;
    
    private decimal? sy016011;
    
    private decimal? sy016012;
    
    private decimal? sy016013;
    
    private decimal? sy016014;
    
    private decimal? sy016015;

    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    public short IdAzienda
    {
        get => idazienda;
        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }
    
    public int Anno
    {
        get => anno;
        set
        {
            anno = value;
            OnPropertyChanged("Anno");
        }
    }
    
    /// <summary>
    /// SY016001 and SY016002 carry no attribute, unlike the other SY016 strings.
    /// </summary>
    public string SY016001
    {
        get => sy016001;
        set
        {
            sy016001 = value;
            OnPropertyChanged("SY016001");
        }
    }
    
    public int Progressivo
    {
        get => progressivo;
        set
        {
            progressivo = value;
            OnPropertyChanged("Progressivo");
        }
    }
    
    public string SY016002
    {
        get => sy016002;
        set
        {
            sy016002 = value;
            OnPropertyChanged("SY016002");
        }
    }
    
    /// <summary>
    /// String limits vary by column here (1, 16, 50, 50, 5, 2), and the setters store strings
    /// without checking them against these limits.
    /// </summary>
    [LunghezzaMax(1)]
    public string SY016003
    {
        get => sy016003;
        set
        {
            sy016003 = value;
            OnPropertyChanged("SY016003");
        }
    }
    
    [CifreIntere(1)]
    public DateTime? SY016004
    {
        get => sy016004;
        set
        {
            sy016004 = value;
            OnPropertyChanged("SY016004");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY016005
    {
        get => sy016005;
        set
        {
            sy016005 = value;
            OnPropertyChanged("SY016005");
        }
    }

    [LunghezzaMax(50)]
    public string SY016006
    {
        get => sy016006;
        set
        {
            sy016006 = value;
            OnPropertyChanged("SY016006");
        }
    }

    [LunghezzaMax(50)]
    public string SY016007
    {
        get => sy016007;
        set
        {
            sy016007 = value;
            OnPropertyChanged("SY016007");
        }
    }
    
    [LunghezzaMax(5)]
    public string SY016008
    {
        get => sy016008;
        set
        {
            sy016008 = value;
            OnPropertyChanged("SY016008");
        }
    }
    
    [LunghezzaMax(2)]
    public string SY016009
    {
        get => sy016009;
        set
        {
            sy016009 = value;
            OnPropertyChanged("SY016009");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016010
    {
        get => sy016010;
        set
        {
            sy016010 = value;
            OnPropertyChanged("SY016010");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016011
    {
        get => sy016011;
        set
        {
            sy016011 = value;
            OnPropertyChanged("SY016011");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016012
    {
        get => sy016012;
        set
        {
            sy016012 = value;
            OnPropertyChanged("SY016012");
        }
    }
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016013
    {
        get => sy016013;
        set
        {
            sy016013 = value;
            OnPropertyChanged("SY016013");
        }
    }
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016014
    {
        get => sy016014;
        set
        {
            sy016014 = value;
            OnPropertyChanged("SY016014");
        }
    }
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY016015
    {
        get => sy016015;
        set
        {
            sy016015 = value;
            OnPropertyChanged("SY016015");
        }
    }
    
    /// <summary>
    /// Error always returns null, so the only messages produced are the per-column ones from the
    /// indexer.
    /// </summary>
    public string Error => null;

    public string this[string columnName]
    {
        get
        {
            // IsValid is reset to true on every read and then cleared by any zero identifier, so
            // it describes all three even when columnName names another field.
            IsValid = true;
            const string error = "Campo obbligatorio";
            // result stays null for any column other than the three checked ones, such as
            // SY016003.
            string result = null;
            // Only 0 counts as missing, so a negative IdAzienda passes this check.
            if (IdAzienda == 0)
            {
                IsValid = false;
                // The message is returned only for the column being asked about, so each bound
                // field shows only bridator own error.
                if (columnName == "IdAzienda")
                    result = error;
            }

            if (Anno == 0)
            {
                IsValid = false;
                if (columnName == "Anno")
                    result = error;
            }

            if (Progressivo == 0)
            {
                IsValid = false;
                if (columnName == "Progressivo")
                    result = error;
            }

            // With IdAzienda 5, Anno 0 and Progressivo 3, asking for "Anno" returns the message
            // and asking for "IdAzienda" returns null. Both reads leave IsValid false.
            return result;
        }
    }
}
