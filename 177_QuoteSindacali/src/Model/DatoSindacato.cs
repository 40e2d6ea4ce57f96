/*
 * One line of the dues report: an employee's summed union deduction for one company, union and
 * month, together with the activity description. The provider's Quote creates and fills these
 * rows, and each setter raises OnPropertyChanged with its property name.
 */
using Libreria;

namespace QuoteSindacali.Model
{
  public class DatoSindacato: ZENRELORModel
  {
   
    private string attivita;
    
    public string Attivita
    {
      get { return attivita; }
      set { attivita = value; OnPropertyChanged("Attivita");}
    }


    private int idazienda;

    public int IdAzienda
    {
      get { return idazienda; }
      set { idazienda = value; OnPropertyChanged("IdAzienda"); }
    }


    private Sindacato sindacato;

    public Sindacato Sindacato
    {
      get { return sindacato; }
      set { sindacato = value; OnPropertyChanged("Sindacato"); }
    }

    /// <summary>
    /// Read-only label that gives an empty string instead of null when no Sindacato is set.
    /// </summary>
    public string DescrizioneSindacato
    {
      get { return Sindacato != null ? Sindacato.Descrizione : string.Empty; }
    }


    private string dipendente;

    public string Dipendente
    {
      get { return dipendente; }
      set { dipendente = value; OnPropertyChanged("Dipendente"); }
    }

    private string codicefiscale;

    public string CodiceFiscale
    {
      get { return codicefiscale; }
      set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
    }


    /// <summary>
    /// Month from 1 to 12, taken as MeseCompetenza modulo 100, while Anno is the quotient.
    /// </summary>
    private int mese;

    public int Mese
    {
      get { return mese; }
      set { mese = value; OnPropertyChanged("Mese"); }
    }

    private int anno;

    public int Anno
    {
      get { return anno; }
      set { anno = value; OnPropertyChanged("Anno"); }
    }

    private decimal? quotadipendente;

    public decimal? QuotaDipendente
    {
      get { return quotadipendente; }
      set { quotadipendente = value; OnPropertyChanged("QuotaDipendente"); }
    }



  }
}
