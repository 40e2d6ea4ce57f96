/*
 * Drives the monthly payroll consolidation screen: it loads studios, companies, payslip types and
 * registry selections through ConsolidamentoCedoliniProvider. It then runs the checks chosen by
 * the sw switches for each selected company. EseguiControllo confirms, clears Resoconto and runs
 * Controllo on a BackgroundWorker. Controllo appends each provider message to Resoconto and
 * collects force and restart messages into a text file. Other commands print stamps, switch to the
 * selection control through the ListaUC stack, close the page or clear the number of a single
 * payslip.
 */
using ConsolidamentoCedolini.DataAccess;
using ConsolidamentoCedolini.Model;
using Controlli;
using Controlli.Command;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;

namespace ConsolidamentoCedolini.VVModel
{
  /// <summary>
  /// VVM per il Consolidamento dei Cedolini
  /// </summary>
  public class ConsolidamentoCedoliniVVM : ZENRELORModel
  {
    bool swverificamancanti = false;
    bool swverificanonstampati = false;
    /// <summary>
    /// Navigation stack of views. Page1 pushes the main control; SelezioniAnagrafiche peeks it to
    /// find the visible control and pushes the selection control on top. The stack is also handed
    /// to UCSelezioniAnagrafiche.
    /// </summary>
    public Stack<UserControl> ListaUC;

    public enum eTipoStampa
    {
      Cedolini = 1,
      Presenze = 2,
      Riassuntiva = 3,
      RiassuntivaAttivita = 4
    }

    #region Command

    public DelegateCommand AzzeramentoCedolinoCommand { get; private set; }

    public DelegateCommand SelezioniAnagraficheCommand { get; private set; }

    public DelegateCommand EseguiCommand
    {
      get;
      private set;
    }

    public DelegateCommand ChiudiCommand
    {
      get;
      private set;
    }

    public DelegateCommand StampaVidimazioniCommand { get; private set; }

    #endregion Command

    #region Proprietà

    private eTipoStampa tipostampa;
    public eTipoStampa TipoStampa
    {
      get { return tipostampa; }
      set { tipostampa = value; OnPropertyChanged(nameof(TipoStampa)); }
    }

    private int mesecorrente;

    public int MeseCorrente
    {
      get { return mesecorrente; }
      // Setting the month reloads the payslip types before notifying. CaricaCedolinitipi skips the
      // load while either the month or the year is still 0.
      set { mesecorrente = value; CaricaCedolinitipi(); OnPropertyChanged(nameof(MeseCorrente)); }
    }

    private int annocorrente;

    public int AnnoCorrente
    {
      get { return annocorrente; }
      set { annocorrente = value; CaricaCedolinitipi(); OnPropertyChanged(nameof(AnnoCorrente)); }
    }

    private ConsolidamentoCedoliniProvider provider;

    BitmapImage iconaseleziona;
    public BitmapImage IconaSeleziona
    {
      get { return iconaseleziona; }
      set { iconaseleziona = value; OnPropertyChanged(nameof(IconaSeleziona)); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Studio> listastudi;
    public System.Collections.ObjectModel.ObservableCollection<Studio> ListaStudi
    {
      get { return listastudi; }
      set { listastudi = value; OnPropertyChanged(nameof(ListaStudi)); }
    }
    private System.Collections.ObjectModel.ObservableCollection<Aziende> listaaziende;
    public System.Collections.ObjectModel.ObservableCollection<Aziende> ListaAziende
    {
      get { return listaaziende; }
      set { listaaziende = value; OnPropertyChanged(nameof(ListaAziende)); }
    }
    private ObservableCollection<Cedolinitipi> listacedolinitipi;

    public ObservableCollection<Cedolinitipi> ListaCedolinitipi
    {
      get { return listacedolinitipi; }
      set { listacedolinitipi = value; OnPropertyChanged(nameof(ListaCedolinitipi)); }
    }

    private System.Collections.ObjectModel.ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;
    public System.Collections.ObjectModel.ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche
    {
      get { return listaselezionianagrafiche; }
      set { listaselezionianagrafiche = value; OnPropertyChanged(nameof(ListaSelezioniAnagrafiche)); }
    }

    /// <summary>
    /// Selected studio. When it is null, CanEsegui disables EseguiCommand and CaricaAziende does
    /// nothing, while StampaVidimazioni and Controllo's numbering check read its Id directly.
    /// </summary>
    private Studio studiofiltro;

    public Studio StudioFiltro
    {
      get { return studiofiltro; }
      set { studiofiltro = value; OnPropertyChanged(nameof(StudioFiltro)); }
    }

    private Aziende aziendafiltro;

    public Aziende AziendaFiltro
    {
      get { return aziendafiltro; }
      set { aziendafiltro = value; OnPropertyChanged(nameof(AziendaFiltro)); }
    }

    private bool swverificanumerazione;
    public bool swVerificaMancanti
    {
      get { return swverificamancanti; }
      set { swverificamancanti = value; OnPropertyChanged(nameof(swVerificaMancanti)); }
    }
    public bool swVerificaNonStampati
    {
      get { return swverificanonstampati; }
      set { swverificanonstampati = value; OnPropertyChanged(nameof(swVerificaNonStampati)); }
    }
    public bool swVerificaNumerazione
    {
      get { return swverificanumerazione; }
      set { swverificanumerazione = value; OnPropertyChanged(nameof(swVerificaNumerazione)); }
    }

    private bool swazzeramentonumerazione;
    public bool swAzzeramentoNumerazione
    {
      get { return swazzeramentonumerazione; }
      set { swazzeramentonumerazione = value; OnPropertyChanged(nameof(swAzzeramentoNumerazione)); }
    }

    private bool swverificaripresa;
    public bool swVerificaRipresa
    {
      get { return swverificaripresa; }
      set { swverificaripresa = value; OnPropertyChanged(nameof(swVerificaRipresa)); }
    }

    /// <summary>
    /// swConsolidamento and swDeconsolidamento exclude each other, because CanEsegui returns false
    /// while both are true.
    /// </summary>
    private bool swconsolidamento;
    public bool swConsolidamento
    {
      get { return swconsolidamento; }
      set { swconsolidamento = value; OnPropertyChanged(nameof(swConsolidamento)); }
    }

    private bool swdeconsolidamento;
    public bool swDeconsolidamento
    {
      get { return swdeconsolidamento; }
      set { swdeconsolidamento = value; OnPropertyChanged(nameof(swDeconsolidamento)); }
    }

    private bool swricalcolaforza;
    public bool swRicalcolaForza
    {
      get { return swricalcolaforza; }
      set { swricalcolaforza = value; OnPropertyChanged(nameof(swRicalcolaForza)); }
    }

    /// <summary>
    /// Used by Controllo when no AziendaFiltro is set. If swTutte is true every loaded company is
    /// taken; otherwise its detail Ids are matched against ListaAziende.
    /// </summary>
    private SelezioniAnagrafiche selezionaanagrafica;
    public SelezioniAnagrafiche SelezioniAnagrafica
    {
      get { return selezionaanagrafica; }
      set { selezionaanagrafica = value; OnPropertyChanged(nameof(SelezioniAnagrafica)); }
    }

    /// <summary>
    /// Running report that Controllo appends to company by company; EseguiControllo clears it
    /// before each run.
    /// </summary>
    private string resoconto;
    public string Resoconto
    {
      get { return resoconto; }
      set { resoconto = value; OnPropertyChanged(nameof(Resoconto)); }
    }

    /// <summary>
    /// Payslip type passed to VerificaNonStampati, AzzeramentoNumerazione, ConsolidamentoCedolini
    /// and DeconsolidamentoCedolini. VerificaMancanti and the force calculations get only company,
    /// year and month.
    /// </summary>
    private Cedolinitipi cedolinitipifiltro;

    public Cedolinitipi CedolinitipiFiltro
    {
      get { return cedolinitipifiltro; }
      set { cedolinitipifiltro = value; OnPropertyChanged(nameof(CedolinitipiFiltro)); }
    }

    #endregion Proprietà

    #region Costruttori

    /// <summary>
    /// Costructor
    /// </summary>
    /// <param name="provider"></param>
    public ConsolidamentoCedoliniVVM(ConsolidamentoCedoliniProvider provider)
    {
      // The provider must be stored before the month and year assignments below, because their
      // setters call CaricaCedolinitipi, which uses it.
      this.provider = provider;
      int m, a;
      InfoGlobali.MeseAnnoCorrente(out m, out a, true);
      // AnnoCorrente is still 0 here, so this assignment loads nothing. The next line, with both
      // values set, performs the only load of payslip types.
      MeseCorrente = m;
      AnnoCorrente = a;
      IconaSeleziona = Varie.CaricaImmagine("seleziona.png");
      //Studio
      ListaStudi = provider.GetStudio();
      // With no studio the page is closed and the rest of the setup is skipped. Every command
      // property then stays null and every switch keeps its default.
      if (ListaStudi.Count == 0)
      {
        MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
        Chiudi();
      }
      else
      {
        // With several studios the one of the current company is preselected; First throws if no
        // studio matches bridator IdStudio.
        if (ListaStudi.Count() > 1)
        {
          var azienda = provider.CaricaAzienda((int)InfoGlobali.IdAziendaCorrente);
          StudioFiltro = ListaStudi.First(z => z.Id == azienda.IdStudio);
        }
        else
          StudioFiltro = ListaStudi.First();

        // Commands
        SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), o => true);
        // EseguiCommand is the only command with a real CanExecute test; the others always allow
        // execution.
        EseguiCommand = new DelegateCommand(o => EseguiControllo(), o => CanEsegui());
        ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
        StampaVidimazioniCommand = new DelegateCommand(o => StampaVidimazioni(), o => true);
        AzzeramentoCedolinoCommand = new DelegateCommand(o => AzzeramentoCedolino(), o => true);

        //Variabili di stato
        swVerificaMancanti = true;
        swVerificaNonStampati = true;
        swVerificaNumerazione = true;
        swVerificaRipresa = true;
        swConsolidamento = true;
        // swDeconsolidamento and swAzzeramentoNumerazione are not set here and keep false.
        swRicalcolaForza = false;
      }
    }

    #endregion Costruttori

    #region Command

    /// <summary>
    /// Returns false when consolidation and deconsolidation are both chosen or no studio is
    /// selected. For example, swConsolidamento true and swDeconsolidamento true with a studio set
    /// gives false.
    /// </summary>
    internal bool CanEsegui()
    {
      bool r = true;
      if (swConsolidamento && swDeconsolidamento)
        r = false;
      if (StudioFiltro is null)
        r = false;
      return r;
    }

    /// <summary>
    /// The checks run on a background worker so the window stays responsive; Resoconto is cleared
    /// first so each run shows only bridator own report.
    /// </summary>
    private void EseguiControllo()
    {
      // The default button is Yes. Answering No stops before anything is cleared or started.
      if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                          MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
        return;
      Resoconto = string.Empty;
      BackgroundWorker bw = new BackgroundWorker();
      bw.DoWork += bw_DoWork;
      bw.RunWorkerCompleted += _bw_RunWorkerCompleted;
      // Controllo runs on a worker thread, and an exception it throws reaches
      // _bw_RunWorkerCompleted as e.Error.
      bw.RunWorkerAsync();
    }

    private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
    {
      // An exception from Controllo shows only its message. Otherwise the end notice appears, even
      // when no company was processed.
      if (e.Error != null)
      {
        MessageBox.Show(e.Error.Message);
      }
      else
        MessageBox.Show("Fine operazioni", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Warning);
    }

    private void bw_DoWork(object sender, DoWorkEventArgs e)
    {
      Controllo();
    }

    #endregion Command

    #region Metodi

    /// <summary>
    /// Resolves the company list, runs the per-company steps in Codice order, then runs the
    /// studio-wide numbering check. For each company the provider calls go VerificaMancanti,
    /// VerificaNonStampati, AzzeramentoNumerazione, ConsolidamentoCedolini,
    /// DeconsolidamentoCedolini, CalcolaForza, CalcolaForzaDisabili, then VerificaRipresaAttivita,
    /// each gated by its switch except the two force calls.
    /// </summary>
    private void Controllo()
    {
      // Ricava l'elenco delle aziende selezionate
      List<Aziende> listaaziende = new List<Aziende>();
      // Pesco l'eventuale azienda presente in tendina
      if (AziendaFiltro != null)
        listaaziende.Add(AziendaFiltro);
      else
      { // Pesco le aziende delle selezioni anagrafiche
        if (SelezioniAnagrafica != null)
        {
          if (SelezioniAnagrafica.swTutte.GetValueOrDefault())
            listaaziende = ListaAziende.ToList();
          else
          {
            foreach (var idazienda in SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
            {
              // Ids not found in ListaAziende are skipped, and an Id repeated in the detail list
              // adds the same company twice.
              var a = ListaAziende.FirstOrDefault(z => z.Id == idazienda);
              if (a != null)
                listaaziende.Add(a);
            }
          }
        }
        else //Pesco per studio
        {
          listaaziende = ListaAziende.ToList();
        }
      }
      // All per-company work, the two force calculations included, runs only when at least one of
      // these switches is on. With only swVerificaNumerazione set, this block is skipped.
      if (swVerificaMancanti || swVerificaNonStampati || swConsolidamento || swDeconsolidamento || swAzzeramentoNumerazione ||
         swVerificaRipresa)
      {
        // sbr collects only the force, disabled-force and restart messages, which are written to a
        // text file; every other message goes to Resoconto only.
        StringBuilder sbr = new StringBuilder();
        foreach (var azienda in listaaziende.OrderBy(o => o.Codice))
        {
          // The "####" format prints Codice without padding: 42 becomes "42", and 0 becomes an
          // empty string.
          Resoconto += "Azienda " + azienda.Codice.ToString("####") + " " + azienda.RagionprineVane + Environment.NewLine;
          if (swVerificaMancanti)
            //Verifica Mancanti
            Resoconto += provider.VerificaMancanti(azienda.Id, AnnoCorrente, MeseCorrente);
          if (swVerificaNonStampati)
            //Verifica Non Stampati
            Resoconto += provider.VerificaNonStampati(azienda.Id, AnnoCorrente, MeseCorrente, CedolinitipiFiltro);
          if (swAzzeramentoNumerazione)
            // Cancellazione Numerazione
            Resoconto += provider.AzzeramentoNumerazione(azienda.Id, AnnoCorrente, MeseCorrente, CedolinitipiFiltro);
          if (swConsolidamento)
            // Consolidamento cedolini
            Resoconto += provider.ConsolidamentoCedolini(azienda.Id, AnnoCorrente, MeseCorrente, CedolinitipiFiltro);
          if (swDeconsolidamento)// Deconsolidamento cedolini
            Resoconto += provider.DeconsolidamentoCedolini(azienda.Id, AnnoCorrente, MeseCorrente, CedolinitipiFiltro);
          // Calcolo delle forze
          string m = provider.CalcolaForza(azienda.Id, AnnoCorrente, MeseCorrente);
          // An empty or null result from a force calculation adds nothing to either the report or
          // the file.
          if (!string.IsNullOrEmpty(m))
          {
            Resoconto += m;
            sbr.Append(m);
          }
          m = provider.CalcolaForzaDisabili(azienda.Id, AnnoCorrente, MeseCorrente);
          if (!string.IsNullOrEmpty(m))
          {
            Resoconto += m;
            sbr.Append(m);
          }
          if (swVerificaRipresa)
          {
            // Verifica ripresa attività
            m = provider.VerificaRipresaAttivita(azienda.Id, AnnoCorrente, MeseCorrente);
            if (!string.IsNullOrEmpty(m))
            {
              Resoconto += m;
              sbr.Append(m);
            }
          }
        }

        // The file is written only when at least one force or restart message came back.
        if (!string.IsNullOrEmpty(sbr.ToString()))

        {
          // GetTempFileName creates an empty temporary file, and the .txt suffix gives a separate
          // path. Any file already at that path is deleted before writing.
          string nomefile = System.IO.Path.GetTempFileName() + ".txt";
          if (System.IO.File.Exists(nomefile))
            System.IO.File.Delete(nomefile);
          using (System.IO.StreamWriter file = System.IO.File.CreateText(nomefile))
          {
            file.WriteLine(sbr.ToString());
          }

          // Called only after the using block has closed the writer, so the whole content is on
          // disk.
          Varie.ProcessStart(nomefile);
        }
      }
      // Runs once per studio, not per company, and also when every per-company switch is off. Its
      // messages go to Resoconto under a header and raise an error box.
      if (swVerificaNumerazione)
      {
        // Verifica buchi nella numerazione cedolini
        string m = provider.VerificaNumerazione(StudioFiltro.Id, AnnoCorrente, MeseCorrente);
        if (!string.IsNullOrEmpty(m))
        {
          Resoconto += "ERRORI NUMERAZIONE!" + Environment.NewLine + m;
          MessageBox.Show("ATTENZIONE! Errori nella numerazione!", InfoGlobali.TitoloMessaggio,
                          MessageBoxButton.OK, MessageBoxImage.Error);
        }
      }
    }

    private void CaricaCedolinitipi()
    {
      // Both values must be non-zero. This guards the constructor, where the month is set while
      // the year is still 0.
      if (MeseCorrente != 0 && AnnoCorrente != 0)
      {
        ListaCedolinitipi = provider.CaricaCedolinitipi(MeseCorrente, AnnoCorrente);
      }
    }
    #region Selezioni Anagrafiche

    /// <summary>
    /// Builds selection rows (Id, Codice, RagionprineVane) from ListaAziende. It then replaces the
    /// visible control in its parent Grid with UCSelezioniAnagrafiche, leaving the previous control
    /// on the ListaUC stack below it.
    /// </summary>
    private void SelezioniAnagrafiche()
    {
      var lista = new ObservableCollection<GestioneAnagrafica.Model.AnagraficaSelezione>();
      foreach (var item in ListaAziende)
        lista.Add(new GestioneAnagrafica.Model.AnagraficaSelezione() { Id = item.Id, Codice = item.Codice, RagionprineVane = item.RagionprineVane });

      // Peek must read the control now on screen before the Push puts the selection control on
      // top.
      UserControl uc = ListaUC.Peek();
      GestioneAnagrafica.UCSelezioniAnagrafiche ucsele = new GestioneAnagrafica.UCSelezioniAnagrafiche(lista, ListaUC);
      ListaUC.Push(ucsele);
      System.Windows.Controls.Grid grid = uc.Parent as System.Windows.Controls.Grid;
      grid.Children.Remove(uc);
      grid.Children.Add(ucsele);
    }

    public void CaricaSelezioniAnagrafiche()
    {
      ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
    }

    #endregion Selezioni Anagrafiche

    public void Chiudi()
    {
      InfoGlobali.ChiudiPagina("ConsolidamentoCedolini");
    }
    /// <summary>
    /// Replaces ListaAziende with a new collection for the selected studio; Controllo and
    /// SelezioniAnagrafiche both iterate it.
    /// </summary>
    public void CaricaAziende()
    {
      if (StudioFiltro is null)
        return;
      ListaAziende = provider.CaricaAziende(StudioFiltro.Id);
    }

    /// <summary>
    /// Prints the stamp list of the selected studio for the current month, with one report
    /// parameter "Mese" built from the month description and the year. An empty list shows a notice
    /// instead of the report.
    /// </summary>
    private void StampaVidimazioni()
    {
      var listastampatmp = provider.GetVidimazioni(StudioFiltro.Id, AnnoCorrente, MeseCorrente);
      if (listastampatmp.Count > 0)
      {
        List<ParametriReport> listaparametri = new List<ParametriReport>();
        listaparametri.Add(new ParametriReport()
        {
          Nome = "Mese",
          Valore = InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString()
        });
        ElsatixRepo repo = new ElsatixRepo("ConsolidamentoCedolini", listastampatmp, "StampaVidimazione.rdlc", listaparametri);
        repo.ShowDialog();
      }
      else
        MessageBox.Show("Nessuna vidimazione per il mese di " +
                        InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString());
    }

    private void AzzeramentoCedolino()
    {
      InputBox ib = new InputBox("Inserisci il numero di cedolino da cancellare", TipoTexbox.NUMERO, 6)
      {
      };
      // A dialog that returns false, or an empty value, ends without changes.
      if (!ib.ShowDialog())
        return;
      if (ib.Valore is null)
        return;
      var idcedolino = (int)ib.Valore;
      if (!idcedolino.IsNullOrZero())
      {
        // Yes passes true to AzzeramentoNumerazioneSingoloCedolino. No asks a second confirmation
        // and then passes false. Cancel, or No at the second prompt, changes nothing.
        var r = MessageBox.Show("Confermi la cancellazione della numerazione del cedolino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel,
                                MessageBoxImage.Question, MessageBoxResult.Yes);
        if (r == MessageBoxResult.Cancel)
          return;
        if (r == MessageBoxResult.Yes)
        { // Cancellazione solo del numero
          provider.AzzeramentoNumerazioneSingoloCedolino(idcedolino, true);
        }
        else
        {
          if (MessageBox.Show("Annullo l'associazione tra numero e cedolino?", InfoGlobali.TitoloMessaggio,
                      MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
            return;
          // Cancellazione del cedolino
          provider.AzzeramentoNumerazioneSingoloCedolino(idcedolino, false);
        }
      }
    }

    #endregion Metodi
  }
}
