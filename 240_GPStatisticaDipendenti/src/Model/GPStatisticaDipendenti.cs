/*
 * Filter object that the view-model creates once and passes to the provider to build the report:
 * company, date and time range, cost centre, grouping flags and a status text. The view-model
 * fills the defaults in its constructor, copies the chosen company in through its AziendaCorrente
 * setter, and checks the dates and times before each print. Each setter stores the value and then
 * raises OnPropertyChanged with the property's name.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;

namespace GPStatisticaDipendenti.Model
{
  public class GPStatisticaDipendenti: ZENRELORModel
  {
    #region Varibili/ Proprietà

    private Aziende azienda;
    public Aziende Azienda
    {
      get { return azienda; }
      set
      {
        azienda = value;
        OnPropertyChanged("Azienda");
      }
    }

    /// <summary>
    /// Start day. It defaults to the first day of the current month, and AllaData to that month's
    /// last day. The print is refused when DallaData is later than AllaData.
    /// </summary>
    private DateTime dalladata;
    public DateTime DallaData
    {
      get { return dalladata; }
      set
      {
        dalladata = value;
        OnPropertyChanged("DallaData");
      }
    }

    private DateTime alladata;
    public DateTime AllaData
    {
      get { return alladata; }
      set
      {
        alladata = value;
        OnPropertyChanged("AllaData");
      }
    }

    /// <summary>
    /// Time of day on DallaData. The print checks both times with IsNullOrZero. When both dates are
    /// equal, DallOra must not be later than AllOra.
    /// </summary>
    private TimeSpan dallora;
    public TimeSpan DallOra
    {
      get { return dallora; }
      set
      {
        dallora = value;
        OnPropertyChanged("DallOra");
      }
    }

    private TimeSpan allora;
    public TimeSpan AllOra
    {
      get { return allora; }
      set
      {
        allora = value;
        OnPropertyChanged("AllOra");
      }
    }

    private Tabelle centrocosto;
    public Tabelle CentroCosto
    {
      get { return centrocosto; }
      set
      {
        centrocosto = value;
        OnPropertyChanged("CentroCosto");
      }
    }

    /// <summary>
    /// Set to "Carico dati" while the print queries the provider, and cleared once the rows arrive.
    /// </summary>
    private string rigastato;
    public string RigaStato
    {
      get { return rigastato; }
      set
      {
        rigastato = value;
        OnPropertyChanged("RigaStato");
      }
    }

    private bool swordinedipendenti;

    public bool swOrdineDipendenti
    {
      get { return swordinedipendenti; }
      set
      {
        swordinedipendenti = value;
        OnPropertyChanged("swOrdineDipendenti");
      }
    }

    /// <summary>
    /// When true, the print groups rows by each cost-centre id found in the data. When false, every
    /// row goes into one group labelled TUTTI.
    /// </summary>
    private bool swcentricostotutti;
    public bool swCentriCostoTutti
    {
      get { return swcentricostotutti; }
      set
      {
        swcentricostotutti = value;
        OnPropertyChanged("swCentriCostoTutti");
      }
    }


    private Dipendenti dipendente;
    public Dipendenti Dipendente
    {
      get { return dipendente; }
      set
      {
        dipendente = value;
        OnPropertyChanged("Dipendente");
      }
    }



    #endregion

  }
}
