/*
 * Holds one record's fields as bindable properties for the list and edit views. Each setter stores
 * the value and raises a change notification carrying the property name. The IDataErrorInfo
 * indexer checks that Codice and Descrizione are filled and records the outcome in IsValid, which
 * the view model's save command reads. EntiBilateraliProvider copies these properties to and from
 * the database entity.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace EntiBilaterali.Model
{
  public class EntiBilaterali : ZENRELORModel, IDataErrorInfo
  {
    /// <summary>
    /// Stays 0 until a successful insert copies the database Id back; the view model treats 0 as
    /// not yet saved.
    /// </summary>
    private int id;
    private String codice;
    private String descrizione;
    private String contocorrentepostale;
    private String indirizzopostale;
    private String descrizioneaggiuntiva;
    private String iban1;
    private String iban2;
    private String iban3;
    private String codicef24;
    private Decimal? percentualeazienda;
    private Decimal? percentualedipendente;
    /// <summary>
    /// Holds one of the byte codes 1, 2 or 3 from the view model's Basiimponibili list, or null for
    /// its empty entry; the edit control's combo box writes it from SelectedValue.
    /// </summary>
    private Byte? baseimponibile;
    private Decimal? percentualesolidarieta;
    private Decimal? importoazienda ;
    private Decimal? importodipendente;
    private int? meseeffettuazione;
    private Decimal? importoaziendaparttime;
    private Decimal? importodipendenteparttime;
    private int? oreparttime;
    private String tipopercentualesolidarieta;

    public int Id
    {
      get { return id; }
      // The string passed to OnPropertyChanged must match the property name exactly or bound
      // controls will not refresh, so keep it in step when renaming; every setter below follows
      // this pattern.
      set { id = value; OnPropertyChanged("Id"); }
    }

    [LunghezzaMax(10)]
    public String Codice
    {
      get { return codice; }
      set { codice = value; OnPropertyChanged("Codice"); }
    }

    [LunghezzaMax(40)]
    public String Descrizione
    {
      get { return descrizione; }
      set { descrizione = value; OnPropertyChanged("Descrizione"); }
    }

    [LunghezzaMax(10)]
    public String ContoCorrentePostale
    {
      get { return contocorrentepostale; }
      set { contocorrentepostale = value; OnPropertyChanged("ContoCorrentePostale"); }
    }

    [LunghezzaMax(40)]
    public String IndirizzoPostale
    {
      get { return indirizzopostale; }
      set { indirizzopostale = value; OnPropertyChanged("IndirizzoPostale"); }
    }

    [LunghezzaMax(40)]
    public String DescrizioneAggiuntiva
    {
      get { return descrizioneaggiuntiva; }
      set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
    }

    [LunghezzaMax(27)]
    public String Iban1
    {
      get { return iban1; }
      set { iban1 = value; OnPropertyChanged("Iban1"); }
    }

    [LunghezzaMax(27)]
    public String Iban2
    {
      get { return iban2; }
      set { iban2 = value; OnPropertyChanged("Iban2"); }
    }

    [LunghezzaMax(27)]
    public String Iban3
    {
      get { return iban3; }
      set { iban3 = value; OnPropertyChanged("Iban3"); }
    }

    [LunghezzaMax(4)]
    public String CodiceF24
    {
      get { return codicef24; }
      set { codicef24 = value; OnPropertyChanged("CodiceF24"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public Decimal? PercentualeAzienda
    {
      get { return percentualeazienda; }
      set { percentualeazienda = value; OnPropertyChanged("PercentualeAzienda"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public Decimal? PercentualeDipendente
    {
      get { return percentualedipendente; }
      set { percentualedipendente = value; OnPropertyChanged("PercentualeDipendente"); }
    }

    public Byte? BaseImponibile
    {
      get { return baseimponibile; }
      set { baseimponibile = value; OnPropertyChanged("BaseImponibile"); }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public Decimal? PercentualeSolidarieta
    {
      get { return percentualesolidarieta; }
      set { percentualesolidarieta = value; OnPropertyChanged("PercentualeSolidarieta"); }
    }

    [CifreIntere(5)]
    [CifreDecimali(2)]
    public Decimal? ImportoAzienda
    {
      get { return importoazienda; }
      set { importoazienda = value; OnPropertyChanged("ImportoAzienda"); }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public Decimal? ImportoDipendente
    {
      get { return importodipendente; }
      set { importodipendente = value; OnPropertyChanged("ImportoDipendente"); }
    }

    public int? MeseEffettuazione
    {
      get { return meseeffettuazione; }
      set { meseeffettuazione = value; OnPropertyChanged("MeseEffettuazione"); }
    }

    [CifreIntere(5)]
    [CifreDecimali(2)]
    public Decimal? ImportoAziendaPartTime
    {
      get { return importoaziendaparttime; }
      set { importoaziendaparttime = value; OnPropertyChanged("ImportoAziendaPartTime"); }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public Decimal? ImportoDipendentePartTime
    {
      get { return importodipendenteparttime; }
      set { importodipendenteparttime = value; OnPropertyChanged("ImportoDipendentePartTime"); }
    }

    [CifreIntere(3)]
    public int? OrePartTime
    {
      get { return oreparttime; }
      set { oreparttime = value; OnPropertyChanged("OrePartTime"); }
    }

    public String TipoPercentualeSolidarieta
    {
      get { return tipopercentualesolidarieta; }
      set { tipopercentualesolidarieta = value; OnPropertyChanged("TipoPercentualeSolidarieta"); }
    }

    #region ErrorInfo
    public string Error
    {
      get
      {
        // No record-level message is produced; errors are reported only per field through the
        // indexer.
        return null;
      }
    }

    public string this[string columnName]
    {
      get
      {
        // IsValid is reset and both mandatory fields are checked on every call, whatever
        // columnName asks for, so after any single field query it reflects the whole record.
        IsValid = true;

        string errore = "Campo obbligatorio";
        string result = null;

        // Example: Codice "A" and Descrizione empty; asking for "Codice" returns null, yet IsValid
        // ends false, which makes AbilitaAggiornaCommand return false.
        if (string.IsNullOrEmpty(Codice))
        {
          IsValid = false;
          if (columnName == "Codice")
            result = errore;
        }

        // Text made only of spaces passes, since only null or empty strings are rejected.
        if (string.IsNullOrEmpty(Descrizione))
        {
          IsValid = false;
          if (columnName == "Descrizione")
            result = errore;
        }

        // Null means the asked column has no error; fields other than Codice and Descrizione
        // always get null.
        return result;
      }
    }
    #endregion  ErrorInfo
  }
}
