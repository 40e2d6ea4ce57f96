/*
 * View model of the union-dues screen, which starts with the provider's cached unions and
 * companies and the current month's dues. VisualizzaCommand, allowed only with no filter, runs
 * PreparaStampa: it sorts the loaded rows and lists their companies. Picking a print company then
 * fills the print unions. StampaCommand prints either a fresh filtered query or the loaded rows of
 * the chosen company and union. Setting a filter clears the print choices.
 */
using QuoteSindacali.DataAccess;
using QuoteSindacali.Model;
using Libreria;
using Libreria.Model;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using Controlli.Command;
using Main;
using System.Collections.Generic;
using static Libreria.InfoGlobali;
using Libreria.DataContext;
using System.Linq;

namespace QuoteSindacali.VVModel
{
  public class QuoteSindacaliVVM : ZENRELORModel
  {

    /// <summary>
    /// Picks the report layout in Stampa and starts false.
    /// </summary>
    private bool swattivita;
    public bool swAttivita
    {
      get { return swattivita; }
      set { swattivita = value; OnPropertyChanged("swAttivita"); }
    }

    private ObservableCollection<Azienda> listaaziende;
    public ObservableCollection<Azienda> ListaAziende
    {
      get { return listaaziende; }
      set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
    }

    private Azienda aziendastampacorrente;
    public Azienda AziendaStampaCorrente
    {
      get { return aziendastampacorrente; }

      set
      {

        aziendastampacorrente = value;

        if (aziendastampacorrente != null)
        {
          // Appends the unions of this company's loaded rows, one per distinct id, to the list
          // PreparaStampa created. Setting null appends nothing.
          foreach (int id in ListaQuote.Where(x => x.IdAzienda == aziendastampacorrente.Id).Select(x => x.Sindacato.Id).Distinct())
          {
            listasindacatistampa.Add(ListaSindacati.FirstOrDefault(x => x.Id == id));
          }
        }



        OnPropertyChanged("AziendaStampaCorrente");
        OnPropertyChanged("ListaFondiStampa");
      }
    }
    private Sindacato sindacatostampacorrente;
    public Sindacato SindacatoStampaCorrente
    {
      get { return sindacatostampacorrente; }


      set { sindacatostampacorrente = value; OnPropertyChanged("SindacatoStampaCorrente"); }
    }

    private ObservableCollection<Sindacato> listasindacatistampa;
    public ObservableCollection<Sindacato> ListaSindacatiStampa
    {
      get { return listasindacatistampa; }
      set
      {
        listasindacatistampa = value;
        OnPropertyChanged("ListaSindacatiStampa");
      }
    }


    /// <summary>
    /// Companies present in ListaQuote, built by PreparaStampa.
    /// </summary>
    private ObservableCollection<Azienda> listaaziendestampa = new ObservableCollection<Azienda>();
    public ObservableCollection<Azienda> ListaAziendeStampa
    {
      get { return listaaziendestampa; }
      set
      {
        listaaziendestampa = value;
        OnPropertyChanged("ListaAziendeStampa");
      }
    }

    private ObservableCollection<Sindacato> listasindacati;
    public ObservableCollection<Sindacato> ListaSindacati
    {
      get { return listasindacati; }
      set { listasindacati = value; OnPropertyChanged("ListaSindacati"); }
    }

    private Sindacato filtrosindacato;
    public Sindacato FiltroSindacato
    {
      get { return filtrosindacato; }
      set { filtrosindacato = value; OnPropertyChanged("FiltroSindacato"); }
    }


    /// <summary>
    /// Taken from InfoGlobali at construction, it is used both to load the dues and to label the
    /// report.
    /// </summary>
    private int mesecorrente;
    public int MeseCorrente
    {
      get { return mesecorrente; }
      set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
    }

    private int annocorrente;
    public int AnnoCorrente
    {
      get { return annocorrente; }
      set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
    }


    #region ListaQuote

    private ObservableCollection<DatoSindacato> listaquote;
    public ObservableCollection<DatoSindacato> ListaQuote
    {
      get { return listaquote; }
      set { listaquote = value; OnPropertyChanged("ListaQuote"); }
    }

    #endregion

    private Tabelle trimestrefiltro;
    public Tabelle TrimestreFiltro
    {
      get { return trimestrefiltro; }
      set { trimestrefiltro = value; OnPropertyChanged("TrimestreFiltro"); }
    }

    private Sindacato sindacatofiltro;
    public Sindacato SindacatoFiltro
    {
      get { return sindacatofiltro; }

      set
      {
        sindacatofiltro = value;
        // A non-null union filter discards the print company, print union and both print lists.
        // Setting it back to null leaves them as they are.
        if (sindacatofiltro != null)
        {
          SindacatoStampaCorrente = null;
          AziendaStampaCorrente = null;
          ListaAziendeStampa = null;
          ListaSindacatiStampa = null;
        }


        OnPropertyChanged("SindacatoFiltro");

      }
    }

    private Azienda aziendafiltro;
    public Azienda AziendaFiltro
    {
      get { return aziendafiltro; }

      set
      {
        aziendafiltro = value;
        // A non-null company filter clears the print state the same way the union filter does.
        if (aziendafiltro != null)
        {
          SindacatoStampaCorrente = null;
          AziendaStampaCorrente = null;
          ListaAziendeStampa = null;
          ListaSindacatiStampa = null;
        }

        OnPropertyChanged("AziendaFiltro");
        OnPropertyChanged("ListaSindacatiStampa");
      }
    }

    public DelegateCommand VisualizzaCommand { get; private set; }
    public DelegateCommand StampaCommand { get; private set; }

    private QuoteSindacaliProvider provider;

    public QuoteSindacaliVVM(QuoteSindacaliProvider provider)
    {
      MeseCorrente = InfoGlobali.MeseCorrente;
      AnnoCorrente = InfoGlobali.AnnoCorrente;
      this.provider = provider;

      ListaSindacati = provider.GetSindacati();

      ListaQuote = provider.GetListaQuote(MeseCorrente, AnnoCorrente);

      ListaAziende = provider.GetAziende();

      ListaAziendeStampa = new ObservableCollection<Azienda>();

      // The second lambda of each command decides whether it can run.
      VisualizzaCommand = new DelegateCommand(o => PreparaStampa(), o => AbilitaVisualizzaCommand());
      StampaCommand = new DelegateCommand(o => Stampa(), o => AbilitaStampaCommand());

      swAttivita = false;
    }

    private bool AbilitaVisualizzaCommand()
    {
      // Allowed only with both filters unset, since it works on the already loaded month.
      return (AziendaFiltro == null && SindacatoFiltro == null);
    }

    private bool AbilitaStampaCommand()
    {
      // True with a company filter, or else with both a print company and a print union. For
      // example, with no filter and only a print company it is false.
      bool abilita = (AziendaFiltro == null && (AziendaStampaCorrente == null || SindacatoStampaCorrente == null)) ? false : true;
      return abilita;
    }

    internal void PreparaStampa()
    {
      // New lists replace earlier ones, so choices from a previous preparation do not add up.
      ListaSindacatiStampa = new ObservableCollection<Sindacato>();
      ListaAziendeStampa = new ObservableCollection<Azienda>();

      // Rows are reordered by employee and then month into a new collection.
      ListaQuote = new ObservableCollection<DatoSindacato>(ListaQuote.OrderBy(x => x.Dipendente).ThenBy(x=>x.Mese));


      ListaAziendeStampa = new ObservableCollection<Azienda>();

      // Adds one print company per distinct IdAzienda among the loaded rows, looked up in
      // ListaAziende.
      foreach (int id in ListaQuote.Select(x => x.IdAzienda).Distinct())
      {
        ListaAziendeStampa.Add(ListaAziende.FirstOrDefault(x => x.Id == id));
      }
    }

    /// <summary>
    /// Reloads the dues for the filter when an azienda filter is set; otherwise prints the loaded
    /// dues of the print selections' azienda and sindacato.
    /// </summary>
    private void Stampa()
    {

      List<ParametriReport> pars = new List<ParametriReport>();

      // With a company filter the filters drive the print, and the union may be null. Without it
      // the print selections do.
      Azienda azienda = AziendaFiltro ?? AziendaStampaCorrente;
      Sindacato sindacato = AziendaFiltro != null ? SindacatoFiltro : SindacatoStampaCorrente;
      ObservableCollection<DatoSindacato> lista;
      // A company filter reloads only the current month from the database and replaces ListaQuote.
      // Otherwise the loaded rows are narrowed to the chosen company and union.
      if (AziendaFiltro != null)
      {
        ListaQuote = provider.GetListaQuote(MeseCorrente, AnnoCorrente, AziendaFiltro, SindacatoFiltro);
        lista = ListaQuote;
      }
      else
        lista = new ObservableCollection<DatoSindacato>(ListaQuote.Where(x => x.IdAzienda == azienda.Id && x.Sindacato?.Id == sindacato.Id));
      pars.Add(new ParametriReport { Nome = "RSAzienda", Valore = azienda.Descrizione });
      // The Anno parameter carries the month name followed by the year.
      pars.Add(new ParametriReport { Nome = "Anno", Valore = (DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString()) });
      pars.Add(new ParametriReport { Nome = "CFAzienda", Valore = azienda.CodiceFiscale });
      // A null union prints an empty name and IBAN.
      pars.Add(new ParametriReport { Nome = "Sindacato", Valore = sindacato == null ? string.Empty : sindacato.Descrizione });
      pars.Add(new ParametriReport { Nome = "Iban", Valore = sindacato == null ? string.Empty : sindacato.Iban });

      // swAttivita picks the layout with activity over the plain one.
      ElsatixRepo repo = new ElsatixRepo("QuoteSindacali", lista, (!swAttivita ? "QuoteSindacali.rdlc" : "QuoteSindacaliAttivita.rdlc"), pars);
      repo.ShowDialog();
    }

    internal void Esci()
    {
      // Closes the page by its name QuoteSindacali.
      Libreria.InfoGlobali.ChiudiPagina("QuoteSindacali");
    }

  }
}
