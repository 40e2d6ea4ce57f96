/*
 * Holds the screen state for converting severance payouts: the company, the payout month and year,
 * the transform type and the loaded rows. VisualizzaCommand loads rows through the provider.
 * TrasformazioneCommand sends the selected rows and the chosen type back to the provider, so rows
 * must be loaded before a transform can run.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Controlli.Command;
using TrasformazioneTfr.Model;
using System.Collections.ObjectModel;
using Libreria;
using GestioneAnagrafica.Model;
using TrasformazioneTfr.DataAccess;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;

namespace TrasformazioneTfr.VVModel
{
  public class TrasformazioneTfrVVM : Libreria.ZENRELORModel
  {
    #region properties

    #region tipotrasformazione
    /// <summary>
    /// These are fixed choices built in the constructor: Id 1 is advance and Id 2 is early payout,
    /// matching the Id cases the provider switches on.
    /// </summary>
    private ObservableCollection<Tabelle> tipotrasformazione;
    private Tabelle tipotrasformazionecorrente;

    public ObservableCollection<Tabelle> TipoTrasformazione
    {
      get { return tipotrasformazione; }
      set
      {
        tipotrasformazione = value;
        OnPropertyChanged("TipoTrasformazione");
      }
    }

    public Tabelle TipoTrasformazioneCorrente
    {
      get { return tipotrasformazionecorrente; }
      set
      {
        tipotrasformazionecorrente = value;
        OnPropertyChanged("TipoTrasformazioneCorrente");
      }
    }
    #endregion

    /// <summary>
    /// Stack of user controls. Page1 creates it and pushes the initial control.
    /// </summary>
    public Stack<UserControl> ListaUC;

    #region Command
    public DelegateCommand EsciCommand { get; private set; }
    public DelegateCommand VisualizzaCommand { get; private set; }
    public DelegateCommand TrasformazioneCommand { get; private set; }
    #endregion




    TrasformazioneTfrProvider provider;

    public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

    #region Property
    public ObservableCollection<Aziende> ListaAziende { get; set; }

    /// <summary>
    /// Year and month default to the global current values. The provider combines them into a
    /// year*100+month key.
    /// </summary>
    private int annoerogazione;
    public int AnnoErogazione
    {
      get { return annoerogazione; }
      set
      {
        annoerogazione = value;
        OnPropertyChanged("AnnoErogazione");
      }
    }

    private int meseerogazione;
    public int MeseErogazione
    {
      get { return meseerogazione; }
      set
      {
        meseerogazione = value;
        OnPropertyChanged("MeseErogazione");
      }
    }

    private Aziende aziendacorrente;
    public Aziende AziendaCorrente
    {
      get { return aziendacorrente; }
      set
      {
        aziendacorrente = value;
        OnPropertyChanged("AziendaCorrente");
      }
    }


    private ObservableCollection<Dato> dati;
    public ObservableCollection<Dato> Dati
    {
      get { return dati; }
      set
      {
        dati = value;
        OnPropertyChanged("Dati");
      }
    }



    #endregion

    #endregion


    public TrasformazioneTfrVVM(TrasformazioneTfrProvider provider)
    {
      // If the global current company is not in the list, AziendaCorrente stays null and
      // VisualizzaCommand is disabled.
      ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
      this.provider = provider;
      AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);

      AnnoErogazione = InfoGlobali.AnnoCorrente;
      MeseErogazione = InfoGlobali.MeseCorrente;

      EsciCommand = new DelegateCommand(o => Libreria.InfoGlobali.ChiudiPagina("TrasformazioneTfr"), o => true);
      VisualizzaCommand = new DelegateCommand(o => CaricaDati(), o => AbilitaVisualizzaCommand());
      TipoTrasformazione = new ObservableCollection<Tabelle>();
      TipoTrasformazione.Add(new Tabelle { Id = 1, Descrizione = "Acconto" });
      TipoTrasformazione.Add(new Tabelle { Id = 2, Descrizione = "Anticipazione" });
      // The default transform type is advance, Id 1.
      TipoTrasformazioneCorrente = TipoTrasformazione.First(x => x.Id == 1);

      TrasformazioneCommand = new DelegateCommand(o => TrasformaTfr(), o => AbilitaTrasformazioneCommand());
    }

    private void TrasformaTfr()
    {
      // Only selected rows are passed, in a new collection. The provider saves each one, and the
      // message appears after all of them have been processed.
      provider.TrasformaTfr(new ObservableCollection<Model.Dato>(dati.Where(x => x.Selezionato)), TipoTrasformazioneCorrente);
      MessageBox.Show("Operazione Completata");
    }


    private bool AbilitaTrasformazioneCommand()
    {
      if (dati == null) return false;
      // The command is enabled only once data is loaded and at least one row is selected.
      return dati.Count(x => x.Selezionato) > 0;
    }

    private void CaricaDati()
    {
      // Replacing Dati discards earlier selections, because every row is rebuilt with Selezionato
      // false.
      Dati = provider.CaricaDati(AziendaCorrente.Id, MeseErogazione, AnnoErogazione);
    }
    private bool AbilitaVisualizzaCommand()
    {
      if (AziendaCorrente == null) return false;
      return true;
    }
  }
}
