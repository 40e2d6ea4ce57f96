/*
 * Holds the state of a hotel billing screen. Each property setter stores its backing field and
 * raises PropertyChanged, so bound controls refresh. The constructor loads structures,
 * departments, payment types, VAT codes, translations and recipients from the ContoProvider, then
 * starts a thread that loads personal records. CaricaDestinatari fills the per-structure lists,
 * and CaricaOspiti narrows them to the guests of CameraFiltro or to a parked bill before Calcolo
 * runs. CalcoloEsterno, RichiamoEsternoConto and CalcoloPDF set TipoConto, TipoCalcolo and the
 * filters, then drive that same sequence.
 */
using Conto.DataAccess;
using Conto.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaStampe;
using LibreriaModelStampe.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using LibreriaWS;
using System.Collections.ObjectModel;

namespace Conto.VVModel
{
  public partial class ContoVVM : INotifyPropertyChanged
  {
    public ObservableCollection<Cassadettaglio> ListaConto2
    {
      get { return listaconto2; }
      set
      {
        listaconto2 = value;
        OnPropertyChanged("ListaConto2");
      }
    }
    public ObservableCollection<Servizi> ListaServiziManipolazione
    {
      get { return listaservizimanipolazione; }
      set
      {
        listaservizimanipolazione = value;
        OnPropertyChanged("ListaServiziManipolazione");
      }
    }

    private Visibility visibilitacarte = Visibility.Collapsed;
    private Visibility visibilitaperconto = Visibility.Collapsed;

    private bool swraggruppamentoarrangiamenti = true;
    public Brush ColoreDifferenzaConti
    {
      get { return coloredifferenzaconti; }
      set
      {
        coloredifferenzaconti = value;
        OnPropertyChanged("ColoreDifferenzaConti");
      }
    }
    public decimal? ImportoContoDivisione1 {
      get { return importocontodivisione1; }
      set
      {
        importocontodivisione1 = value;
        OnPropertyChanged("ImportoContoDivisione1");
      }
    }
    public decimal? ImportoContoDivisione2 {
      get { return importocontodivisione2; }
      set
      {
        importocontodivisione2 = value;
        OnPropertyChanged("ImportoContoDivisione2");
      }
    }
    public ObservableCollection<Lingue> ListaLingue
    {
      get { return listalingue; }
      set
      {
        listalingue = value;
        OnPropertyChanged("ListaLingue");
      }
    }
    public Lingue LinguaPreconto
    {
      get { return linguapreconto; }
      set
      {
        linguapreconto = value;
        OnPropertyChanged("LinguaPreconto");
      }
    }
    public ObservableCollection<Traduzioni> ListaTraduzioni
    {
      get { return listatraduzioni; }
      set
      {
        listatraduzioni = value;
        OnPropertyChanged("ListaTraduzioni");
      }
    }
    /// <summary>
    /// Set to 1 by CalcoloEsterno and to 2 by RichiamoEsternoConto, so other code can tell which
    /// external entry started the bill.
    /// </summary>
    public int TipoContoEsterno
    {
      get { return tipocontoesterno; }
      set
      {
        tipocontoesterno = value;
        OnPropertyChanged("TipoContoEsterno");
      }
    }
    /// <summary>
    /// Stays 0 unless RichiamoEsternoConto receives a non-null sezionale.
    /// </summary>
    private byte sezionaleesterno = 0;
    public byte SezionaleEsterno
    {
      get { return sezionaleesterno; }
      set
      {
        sezionaleesterno = value;
        OnPropertyChanged("SezionaleEsterno");
      }
    }
    private byte numerocassaesterno = 1;
    public byte NumeroCassaEsterno
    {
      get { return numerocassaesterno; }
      set
      {
        numerocassaesterno = value;
        OnPropertyChanged("NumeroCassaEsterno");
      }
    }
    /// <summary>
    /// The constructor sets this to true, and RichiamoEsternoConto replaces it with its
    /// swdisattivacarte argument.
    /// </summary>
    public bool swImpostaDisattivazione { get; set; }
    /// <summary>
    /// Filled by the constructor with a blank entry followed by six section codes.
    /// </summary>
    public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }
    public bool swPdf
    {
      get { return swpdf; }
      set
      {
        swpdf = value;
        OnPropertyChanged("swPdf");
      }
    }
    public string EmailPdf
    {
      get { return emailpdf; }
      set
      {
        emailpdf = value;
        OnPropertyChanged("EmailPdf");
      }
    }
    public int? IdAnagraficaFatturazione {
      get { return idanagraficafatturazione; }
      set
      {
        idanagraficafatturazione = value;
        OnPropertyChanged("IdAnagraficaFatturazione");
      }
    }
    /// <summary>
    /// True only when the module check for code 87 succeeds on the working date.
    /// </summary>
    public bool swModuloAttivoRO { get; set; }

    public ContoVVM(ContoProvider provider)
    {
      this.provider = provider;
      ListaAddebito = GestoreTabelle.GetTabelle("ADDEBITOHOTEL", OrdineTabelle.TABELLA_DECRESCENTE);
      DatiGeneraliHotel = VarieHotel.GetObviTix();
      // Falls back to 27 rows when the hotel data leaves the row count unset.
      if (!DatiGeneraliHotel.ContoNumeroRighe.HasValue) DatiGeneraliHotel.ContoNumeroRighe = 27;

      ListaStrutture = provider.CaricaStrutture();
      // Expects at least one structure. The first one is the default, and it is replaced by the
      // globally current structure only when that id is non-zero and present in the list.
      StrutturaCorrente = ListaStrutture[0];
      if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente) && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
        StrutturaCorrente = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
      StrutturaCombo = StrutturaCorrente;

      ListaArrangiamenti = provider.CaricaArrangiamenti();
      ListaReparti = provider.CaricaReparti();
      ListaTipiIncasso = provider.CaricaTipiIncasso();
      ListaClifor = provider.GetClifor();
      ListaCodiciIva = provider.CaricaCodiciIva();
      // The cash type is found before removal from ListaTipiIncasso, so it stays reachable through
      // TipoIncassoContanti but is no longer offered in the list. Without a cash type, the warning
      // is shown and the list is left whole.
      TipoIncassoContanti = ListaTipiIncasso.FirstOrDefault(x => x.swContanti.GetValueOrDefault());
      TipoIncassoSplitPayment = provider.GetTipoIncassoSplitPayment();
      TipoIncassoBonusVacanza = provider.GetTipoIncassoBonusVacanza();
      if (TipoIncassoContanti == null)
        System.Windows.MessageBox.Show("Manca tipo di incasso contanti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
      else
        ListaTipiIncasso.Remove(TipoIncassoContanti);

      ListaSezioniFE = new ObservableCollection<Tabelle>();
      // The blank first entry lets the user pick no section.
      ListaSezioniFE.Add(new Tabelle() { Codice = "", Descrizione = "" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "OA", Descrizione = "Ordine acquisto" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "CO", Descrizione = "Dati contratto" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "CV", Descrizione = "Dati convenzione" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "RI", Descrizione = "Dati ricezione" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "FC", Descrizione = "Fatture collegate" });
      ListaSezioniFE.Add(new Tabelle() { Codice = "BO", Descrizione = "Dati DDT" });

      ListaTipiConto = new ObservableCollection<Tabelle>();
      // These codes are the values TipoConto takes elsewhere: F pre-bill, D final, P partial, A
      // deposit.
      ListaTipiConto.Add(new Tabelle() { Codice = "F", Descrizione = "PRE-CONTO" });
      ListaTipiConto.Add(new Tabelle() { Codice = "D", Descrizione = "DEFINITIVO" });
      ListaTipiConto.Add(new Tabelle() { Codice = "P", Descrizione = "PARZIALE" });
      ListaTipiConto.Add(new Tabelle() { Codice = "A", Descrizione = "ACCONTO" });

      ListaTipiCalcolo = new ObservableCollection<Tabelle>();
      ListaTipiCalcolo.Add(new Tabelle() { Codice = "I", Descrizione = "INTERO PERIODO" });
      ListaTipiCalcolo.Add(new Tabelle() { Codice = "O", Descrizione = "OGGI" });
      ListaTipiCalcolo.Add(new Tabelle() { Codice = "D", Descrizione = "DATA" });

      // A final bill is the default, switched to a pre-bill when the hotel uses pro-forma bills.
      TipoConto = "D";
      swCalcoloTassaSoggiorno = true;
      if (DatiGeneraliHotel.swContoProForma.GetValueOrDefault())
        TipoConto = "F";
      TipoCalcolo = "I";
      swEscludiPerconto = true;
      swContoDaParcheggio = false;
      swBloccaAddebiti = false;
      DataFiltro = DatiGeneraliHotel.DataLavoro;
      if (Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro).GetValueOrDefault())
        swModuloAttivoRO = true;
      CaricaDestinatari();

      // Parking is always enabled, while printing and confirming depend on their Can methods.
      StampaTuttiCommand = new Controlli.Command.DelegateCommand(o => StampaPreConti(), o => CanStampaPreConto());
      ConfermaCommand = new Controlli.Command.DelegateCommand(o => ConfermaConti(), o => CanConfermaConti());
      ParcheggioCommand = new Controlli.Command.DelegateCommand(o => ParcheggioConti(), o => true);

      // Departments with production types 1 and 4 must both exist. Only a message is shown, and
      // construction goes on.
      if (ListaReparti.FirstOrDefault(x => x.TipoProduzione == 1) == null ||
        ListaReparti.FirstOrDefault(x => x.TipoProduzione == 4) == null)
        MessageBox.Show("Mancano reparti necessari!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);


      ListaTraduzioni = provider.GetTraduzioni();
      ListaLingue = new ObservableCollection<Lingue>();
      // One language is added per distinct non-null code in the translations. First requires every
      // such code to be present in the GetLingue result.
      foreach (var codicelingua in ListaTraduzioni.Where(x => x.CodiceLingua != null).Select(x => x.CodiceLingua).Distinct())
      {
        var lingua = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetLingue().First(x => x.Codice == codicelingua);
        ListaLingue.Add(lingua);
      }
      // Replaces the collection with a copy sorted by description, which raises a single change
      // notification for ListaLingue.
      ListaLingue = new ObservableCollection<Lingue>(ListaLingue.OrderBy(x => x.Descrizione));
      swImpostaDisattivazione = true;

      // The constructor returns without waiting. Code that needs ListaAnagrafica should check
      // swCaricamentoTerminato.
      Thread thread = new Thread(new ThreadStart(bw_DoWork));
      thread.Start();
    }
    /// <summary>
    /// Runs on the thread started by the constructor. It keeps only natural persons in
    /// ListaAnagrafica and sets the completion flag after both lists are assigned.
    /// </summary>
    private void bw_DoWork()
    {
      ListaAnagraficaTutte = GestioneAnagraficaProvider.GetAnagrafiche(false);
      ListaAnagrafica = new ObservableCollection<Anagrafica>(ListaAnagraficaTutte.Where(x => x.PersonaFisica));
      swCaricamentoTerminato = true;
    }

    protected void OnPropertyChanged(string propertyName)
    {
      // Checking for null lets the event be raised before any view has subscribed.
      if (PropertyChanged != null)
      {
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
      }
    }

    /// <summary>
    /// The provider is first prepared for the current structure and working date, then each list is
    /// loaded. ListaCamereCasa is built from the guest list loaded just before it, so
    /// ListaDestinatari must be assigned first.
    /// </summary>
    internal void CaricaDestinatari()
    {
      provider.CaricaDestinatari(StrutturaCorrente, DatiGeneraliHotel.DataLavoro);
      ListaCamerePartenza = provider.CaricaCamere();
      ListaPrenotazioni = provider.CaricaPrenotazioni(StrutturaCorrente);
      ListaEntita = provider.CaricaEntita();
      ListaDestinatari = provider.CaricaOspiti();
      ListaCamereCasa = provider.CaricaCamereCasa(ListaDestinatari);
      ListaPackage = provider.CaricaPackage();
      ListaServizi = provider.CaricaServizi(StrutturaCorrente);
    }

    internal void CaricaOspiti()
    {
      // Does nothing until recipients have been loaded.
      if (ListaDestinatari == null) return;
      if (provider.VerificaParcheggio(CameraFiltro))
      {
        MessageBoxResult result = MessageBox.Show("Conto in parcheggio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
        // Cancel leaves the current selection untouched. No falls through to the normal room
        // guests below.
        if (result == MessageBoxResult.Cancel) return;
        if (result == MessageBoxResult.Yes)
        {
          // The parked path also sets swContoDaParcheggio and runs Calcolo itself, unlike the
          // normal path.
          ListaOspiti = provider.CaricaOspitiParcheggio(CameraFiltro, DatiGeneraliHotel.DataLavoro);
          if (ListaOspiti.Count() != 0)
          {
            OspiteFiltro = ListaOspiti.First();
            // When the first guest has no separate bills, a synthetic TUTTI entry is placed on top
            // and selected, so the whole room is billed together. For example, guests A and B give
            // TUTTI, A, B with TUTTI selected.
            if (!OspiteFiltro.swContiSeparati)
            {
              OspiteFiltro = new Model.Destinatari() { Descrizione = "TUTTI" };
              ListaOspiti.Insert(0, OspiteFiltro);
            }
            OspiteFiltro.Selezionato = true;
            swContoDaParcheggio = true;
            Calcolo();
          }
          return;
        }
      }
      ListaOspiti = new ObservableCollection<Destinatari>(ListaDestinatari.Where(x => x.Camera == CameraFiltro));
      if (ListaOspiti.Count() != 0)
      {
        OspiteFiltro = ListaOspiti.First();
        if (!OspiteFiltro.swContiSeparati)
        {
          OspiteFiltro = new Model.Destinatari() { Descrizione = "TUTTI" };
          ListaOspiti.Insert(0, OspiteFiltro);
        }
        else
        {
          // With separate bills, the first guest is selected and more than one guest triggers a
          // warning.
          if (ListaOspiti.Count() != 1)
            System.Windows.MessageBox.Show("ATTENZIONE! Conti separati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        OspiteFiltro.Selezionato = true;
      }
    }

    /// <summary>
    /// Delegates directly to the provider.
    /// </summary>
    public bool VerificaParcheggio(string camera)
    {
      return provider.VerificaParcheggio(camera);
    }

    public void CalcoloEsterno(int progressivoprenotazione, DateTime? dataconto, string numerocamera)
    {
      TipoContoEsterno = 1;

      var prenot = provider.GetPrenotazione(progressivoprenotazione);
      if (prenot == null) return;
      // A booking from another structure switches StrutturaCorrente and reloads all recipient
      // lists before the room is filtered.
      if (prenot.IdStrutturaRicettiva != null && StrutturaCorrente.Id != prenot.IdStrutturaRicettiva)
      {
        StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.Id == prenot.IdStrutturaRicettiva);
        CaricaDestinatari();
      }
      TipoCalcolo = "I";
      // A date equal to the departure date gives a final bill, any other date a partial bill, and
      // no date a pre-bill. For departure on day 12, a bill dated day 12 is D and day 10 is P.
      if (dataconto != null)
      {
        if (prenot != null && dataconto == prenot.DataPartenza)
          TipoConto = "D";
        else
          TipoConto = "P";
      }
      else
      {
        TipoConto = "F";
      }
      CameraFiltro = numerocamera;
      CaricaOspiti();
      // Calcolo runs only when VerificaPrenotazioniAperte returns true.
      if (!VerificaPrenotazioniAperte()) return;
      Calcolo();
    }

    public void RichiamoEsternoConto(int progressivoprenotazione, int idrisorsa, int? sezionale, string codicepda, bool swdisattivacarte)
    {
      // Billing here is driven by the entity of the booking rather than a room, so CameraFiltro is
      // emptied and the bill is always partial over the whole period.
      TipoContoEsterno = 2;
      if (sezionale != null) SezionaleEsterno = (byte)sezionale;
      swImpostaDisattivazione = swdisattivacarte;
      var destinatario = provider.GetEntita(progressivoprenotazione);
      destinatario.Camera = codicepda;
      // A structure id of 0 is resolved from the resource instead.
      if (destinatario.IdStruttura == 0)
        destinatario.IdStruttura = provider.GetStrutturaRisorsa(idrisorsa);
      TipoCalcolo = "I";
      TipoConto = "P";
      EntitaFiltro = destinatario;
      CameraFiltro = string.Empty;
      CaricaOspiti();
      Calcolo();
    }

    internal void ScaricaPrenotazioni()
    {
      // Locks are released the same way they were taken. With no room filter each booking in the
      // calculation list was locked by bridator number, and with a room the whole room resource was
      // locked. Changing CameraFiltro before calling this releases the wrong lock.
      if (string.IsNullOrEmpty(CameraFiltro))
      {
        if (ListaPrenotazioniCalcolo != null && ListaPrenotazioniCalcolo.Count() != 0)
        {
          foreach (int? val in ListaPrenotazioniCalcolo.Where(x => x != null))
            Lock.UnLockTable("PrenotazioniConto", val.Value);
        }
      }
      else
      {
        var idrisorsa = provider.GetIdRisorsa(StrutturaCorrente.Id, CameraFiltro);
        Lock.UnLockTable("PrenotazioniContoRisorsa", idrisorsa);
      }
      // Clearing the list means a second call with an empty room filter finds nothing to unlock.
      ListaPrenotazioniCalcolo = null;
    }

    internal void CalcoloPDF()
    {
      // Files go under StampeExport on the shared server folder, in a subfolder named Preconti
      // followed by the working date as yyyyMMdd. Both folders are created when missing.
      string percorso = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
      if (!Directory.Exists(percorso))
        Directory.CreateDirectory(percorso);
      string percorso1 = percorso + @"\Preconti" + DatiGeneraliHotel.DataLavoro.ToString("yyyyMMdd");
      if (!Directory.Exists(percorso1))
        Directory.CreateDirectory(percorso1);
      int cont = 0;
      // The wait cursor covers the whole loop and is reset only after the last room.
      Mouse.OverrideCursor = Cursors.Wait;
      foreach (var cameracasa in ListaCamereCasa)
      {
        // Each house room is loaded and recalculated as a whole-period pre-bill with parking and
        // charge blocking off. CameraFiltro and these settings keep the values of the last room
        // afterwards.
        CameraFiltro = cameracasa.Camera;
        CaricaOspiti();
        TipoConto = "F";
        swCalcoloTassaSoggiorno = true;
        TipoCalcolo = "I";
        swContoDaParcheggio = false;
        swBloccaAddebiti = false;
        Calcolo(true);

        // Each non-"A" charge entry becomes bridator own PDF, so one room can yield several files,
        // named room-account, for example "101-2.PDF". Filtering by Addebito here makes the inner
        // check always true.
        foreach (var res in ListaCassa.Where(x => x.Addebito != "A"))
        {
          // ListaConti is reset for each charge entry, so CreaDettaglioPreConto fills a fresh
          // list.
          ListaConti = new ObservableCollection<ContiHotel>();
          if (res.Addebito != "A")
            CreaDettaglioPreConto(res);
          // The copy holds the same ContiHotel objects, so setting swFinestra on the first entry
          // also shows through arrListaConti. CreaDettaglioPreConto must add at least one entry.
          var arrListaConti = new ObservableCollection<ContiHotel>(ListaConti);
          ListaConti[0].swFinestra = true;
          string nomepdf = percorso1 + @"\" + CameraFiltro + @"-" + res.Conto.ToString() + @".PDF";
          ControlloPersonalizzazioni.RichiamoMetodo(this, arrListaConti, "Hotel.PrecontoHotel", "StampaDocumentoPDF", nomepdf);
          // Counts each PDF requested, and the total is reported in the final message.
          cont++;
        }
      }
      Mouse.OverrideCursor = Cursors.Arrow;
      System.Windows.MessageBox.Show("Creati " + cont.ToString() + " preconti in PDF nella cartella " + percorso1);
    }

    /// <summary>
    /// The parameterless overload is used for screen calculations, while CalcoloPDF passes true.
    /// </summary>
    internal void Calcolo()
    {
      Calcolo(false);
    }
  }
}
