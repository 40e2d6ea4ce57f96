/*
 * View model of the fund-contribution page. It takes the companies and funds that the provider has
 * already loaded, and holds the year, month, filters and print type the view binds to. Stampa
 * first reloads DatiRaccolta through GetListaQuote, using the current year and the company and
 * fund filters. It then either opens the summary report or turns each row into a Versamento slip.
 * ListaEnti and ListaAziende are the provider's own collection instances, not copies.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli.Command;
using Libreria;
using System.Windows;
using Main;
using Libreria.GestioneTabelle;
using QuoteEnti.DataAccess;
using QuoteEnti.Model;

namespace QuoteEnti.VVModel
{
  public class QuoteEntiVVM : ZENRELORModel
  {
    private ObservableCollection<Azienda> listaaziende = null;
    public ObservableCollection<Azienda> ListaAziende
    {
      get { return listaaziende; }
      set
      {
        listaaziende = value;
        OnPropertyChanged( "ListaAziende" );
      }
    }
    private Azienda aziendastampacorrente;
    /// <summary>
    /// Holds two entries, V for payment slips and S for the summary, and Stampa checks only for S.
    /// </summary>
    private ObservableCollection<Tabelle> tipoostampa;
    public ObservableCollection<Tabelle> TipoStampa
    {
      get { return tipoostampa; }
      set
      {
        tipoostampa = value;
        OnPropertyChanged( "TipoStampa" );
      }
    }
    /// <summary>
    /// Must not be null when Stampa runs, since its Codice is read; the constructor sets it to the
    /// S entry.
    /// </summary>
    private Tabelle tipoostampacorrente;
    public Tabelle TipoStampaCorrente
    {
      get { return tipoostampacorrente; }
      set
      {
        tipoostampacorrente = value;
        OnPropertyChanged( "TipoStampaCorrente" );
      }
    }
    private ObservableCollection<Enti> listaenti = null;
    public ObservableCollection<Enti> ListaEnti
    {
      get {return listaenti;}
      set
      {
        listaenti = value;
        OnPropertyChanged( "ListaEnti" );
      }
    }
    private Tabelle periodoelenco;
    public Tabelle PeriodoElenco
    {
      get { return periodoelenco; }
      set
      {
        periodoelenco = value;
        OnPropertyChanged( "PeriodoElenco" );
      }
    }
    private Tabelle tipoelenco;
    public Tabelle TipoElenco
    {
      get { return tipoelenco; }
      set
      {
        tipoelenco = value;
        OnPropertyChanged( "TipoElenco" );
      }
    }
    /// <summary>
    /// Only EnteFiltro, not this property, is passed to GetListaQuote.
    /// </summary>
    private Enti filtroente;
    public Enti FiltroEnte
    {
      get { return filtroente; }
      set
      {
        filtroente = value;
        OnPropertyChanged( "FiltroEnte" );
      }
    }
    /// <summary>
    /// Used only in the payment reason, because the summary always covers the whole year.
    /// </summary>
    private int mesecorrente;
    public int MeseCorrente
    {
      get { return mesecorrente; }
      set
      {
        mesecorrente = value;
        OnPropertyChanged( "MeseCorrente" );
      }
    }
    /// <summary>
    /// The year GetListaQuote filters on (MeseCompetenza / 100 must equal it), also passed to the
    /// summary report as its parameter Anno.
    /// </summary>
    private int annocorrente;
    public int AnnoCorrente
    {
      get { return annocorrente; }
      set
      {
        int vecchio = annocorrente;
        annocorrente = value;
        OnPropertyChanged( "AnnoCorrente" );
      }
    }
    private Tabelle trimestrefiltro;
    public Tabelle TrimestreFiltro
    {
      get { return trimestrefiltro; }
      set
      {
        trimestrefiltro = value;
        OnPropertyChanged( "TrimestreFiltro" );
      }
    }
    public DelegateCommand StampaCommand { get; private set; }

    private ObservableCollection<RaccoltaEnte> datiraccolta;

    public ObservableCollection<RaccoltaEnte> DatiRaccolta
    {
      get { return datiraccolta; }
      set 
      {
        datiraccolta = value;
        OnPropertyChanged( "DatiRaccolta" );
      }
    }

    private Enti entefiltro;

    public Enti EnteFiltro
    {
      get { return entefiltro; }
      set 
      {
        entefiltro = value;
        OnPropertyChanged( "EnteFiltro" );
      }
    }
    private QuoteEntiProvider provider = null;
    private Azienda aziendafiltro;

    public Azienda AziendaFiltro
    {
      get { return aziendafiltro; }
      set 
      { 
        aziendafiltro = value;
        OnPropertyChanged( "AziendaFiltro" );
        OnPropertyChanged( "ListaEntiStampa" );
      }
    }
    /// <summary>
    /// The print type defaults to the collection summary, code S. Funds and companies come from
    /// lists the provider has already loaded, so this constructor runs no query of bridator own.
    /// </summary>
    public QuoteEntiVVM( QuoteEntiProvider provider )
    {
      this.provider = provider;
      TipoStampa = new ObservableCollection<Tabelle>();
      TipoStampa.Add( new Tabelle() { Codice = "V", Descrizione = "Versamento" } );
      TipoStampa.Add( new Tabelle() { Codice = "S", Descrizione = "Schema di Raccolta" } );
      TipoStampaCorrente = TipoStampa.FirstOrDefault( x => x.Codice == "S" );
      ListaEnti = provider.GetFondi();
      // Uses First, so this throws if the S entry were missing from TipoStampa.
      TipoElenco = TipoStampa.First( x => x.Codice == "S" );
      ListaAziende = provider.GetAziende();
      MeseCorrente = InfoGlobali.MeseCorrente;
      AnnoCorrente = InfoGlobali.AnnoCorrente;
    }

    internal void PreparaStampa()
    {
      // Replaces DatiRaccolta with a new collection each time, and a null filter takes every
      // company or every fund.
      DatiRaccolta = provider.GetListaQuote( AnnoCorrente, AziendaFiltro, EnteFiltro );
    }

    public void Stampa()
    {
      // Reloads before every print, so filter changes made since the last print take effect.
      PreparaStampa();
      List<ParametriReport> parametri = new List<ParametriReport>();
      // Code S prints the summary report, with the year as bridator only parameter. Any other code
      // prints payment slips.
      if( TipoStampaCorrente.Codice == "S" )
      {
        parametri = new List<ParametriReport>();
        parametri.Add( new ParametriReport() { Nome = "Anno", Valore = AnnoCorrente.ToString() } );
        // The report receives DatiRaccolta already sorted by company, fund and month.
        ElsatixRepo finestra = new ElsatixRepo( "QuoteEnti", DatiRaccolta, "RaccoltaEnti.rdlc", parametri );
        finestra.ShowDialog();
      }
      else
      {
        ObservableCollection<RaccoltaEnte> listaquote = new ObservableCollection<RaccoltaEnte>( this.DatiRaccolta );
        ObservableCollection<Versamento> listastampa = new ObservableCollection<Versamento>();
        foreach( RaccoltaEnte item in listaquote )
        {
          // Looks the fund up by Id in the preloaded list; when it is not found, the slip gets
          // empty IBANs.
          Enti ente = ListaEnti.FirstOrDefault( x => x.Id == item.IdEnte );
          // Each row's company must be in ListaAziende, because its bank description, branch and
          // city are read directly from that entry without a null check.
          listastampa.Add( new Versamento()
          {
            EnteBilaterale = item.Ente,
            Iban1 = ente == null ? string.Empty : ente.Iban1,
            Iban2 = ente == null ? string.Empty : ente.Iban2,
            Iban3 = ente == null ? string.Empty : ente.Iban3,
            Importo = item.Contributo,
            RagionprineVane = item.Azienda,
            DescrizioneBanca = ListaAziende.FirstOrDefault( x => x.Id == item.IdAzienda ).DescrizioneBanca,
            Agenzia = ListaAziende.FirstOrDefault( x => x.Id == item.IdAzienda ).Agenzia,
            CittaBanca = ListaAziende.FirstOrDefault( x => x.Id == item.IdAzienda ).CittaBanca,
            Causale = InfoGlobali.LicenzaUso == "670" && item.Azienda.Contains( "ALBERGO ESEMPIO" ) ?
                          "EBNT MULTI " + ente.Codice.Substring( ente.Codice.Length - 2, 2 ) + " " + ( AnnoCorrente % 100 ).ToString( "00" ) + MeseCorrente.ToString( "00" ) + " " + item.Azienda :
                          item.Ente,
          } );
        }
        ElsatixXPS stampa = new ElsatixXPS( listastampa, new UCVersamento() );
        stampa.ShowDialog();
      }
    }

    internal void Esci()
    {
      // Closes the page registered as QuoteEnti, the same name the summary report is opened with.
      InfoGlobali.ChiudiPagina( "QuoteEnti" );
    }
  }
}
