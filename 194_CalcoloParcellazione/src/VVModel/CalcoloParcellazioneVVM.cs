/*
 * Calculates fee statements for a studio's clients and manages them through a WPF screen:
 * filtering, printing, emailing as PDF, issuing invoices from them, handing invoices to
 * IncassaFattura, and editing single movements and FE data. All data access goes through the
 * CalcoloParcellazioneProvider passed to the constructor. The view model holds the current studio,
 * the client filter, a date range and two lists, InfoParcelle and InfoFatture, and each action
 * works on the rows whose Selezionata flag is set. Pages are switched with InfoPage.VediPage on
 * the ListaUC stack, and modal windows receive this same instance to edit its properties.
 * StudioCorrente has to be set before any action, since they all read its ids.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.Model;
using LibreriaPaghe.Model;
using Libreria;
using Libreria.Comunicazioni;
using Libreria.GestioneTabelle;
using Main;

namespace CalcoloParcellazione.VVModel
{
  public class CalcoloParcellazioneVVM : ZENRELORModel
  {
    /// <summary>
    /// Sender account for every outgoing email; its Id is passed to Email.SendEmail, so it must be
    /// set before either send method runs.
    /// </summary>
    private Email.AccountUtente accountinvio;
    private ObservableCollection<Email.AccountUtente> accounts;
    private DateTime datafattura;
    private string tipovisualizzazione;
    private Parcella parcellacorrente;
    private DateTime? datainiziofiltro;
    private DateTime? datafinefiltro;
    private DateTime datadocumento;
    /// <summary>
    /// Invoice number fetched before the invoice dialog opens, so the dialog has a starting value
    /// to show.
    /// </summary>
    private int ultimonumero;
    private ObservableCollection<InfoParcella> infoparcelle;
    private ObservableCollection<InfoParcella> infofatture;
    /// <summary>
    /// Page stack that InfoPage.VediPage receives together with this view model each time the
    /// screen changes; it is assigned from outside the class.
    /// </summary>
    public Stack<UserControl> ListaUC;
    /// <summary>
    /// Year and month of the calculation period, passed to CalcoloParcella in the order month, then
    /// year.
    /// </summary>
    private int annoparcellazione;
    private int meseparcellazione;
    private ObservableCollection<Tabelle> unitadimisura;
    private ObservableCollection<Tabelle> tipiservizi;
    private CalcoloParcellazioneProvider provider;
    private ObservableCollection<Studio> studi;
    private Studio studiocorrente;
    private ObservableCollection<Articoli> servizi;
    private ObservableCollection<Cliente> clienti;
    private Cliente clientefiltro;
    private DateTime datacalcolo;
    private Movimentiparcellazione movimentocorrente;
    public Email.AccountUtente AccountInvio
    {
      get { return this.accountinvio; }
      set
      {
        this.accountinvio = value;
        OnPropertyChanged("AccountInvio");
      }
    }
    public ObservableCollection<Email.AccountUtente> Accounts
    {
      get { return this.accounts; }
      set
      {
        this.accounts = value;
        OnPropertyChanged("Accounts");
      }
    }

    public DateTime DataFattura
    {
      get { return this.datafattura; }
      set
      {
        this.datafattura = value;
        OnPropertyChanged("DataFattura");
      }
    }

    public string TipoVisualizzazione
    {
      get { return this.tipovisualizzazione; }
      set
      {
        this.tipovisualizzazione = value;
        OnPropertyChanged("TipoVisualizzazione");
      }
    }

    public Parcella ParcellaCorrente
    {
      get { return this.parcellacorrente; }
      set
      {
        this.parcellacorrente = value;
        OnPropertyChanged("ParcellaCorrente");
      }
    }

    /// <summary>
    /// Start of the range used by FiltraParcelle, GestioneFatture and FiltraFatture;
    /// GestioneParcelle resets it to the current year.
    /// </summary>
    public DateTime? DataInizioFiltro
    {
      get { return this.datainiziofiltro; }
      set
      {
        this.datainiziofiltro = value;
        OnPropertyChanged(nameof(DataInizioFiltro));
      }
    }

     public DateTime? DataFineFiltro
    {
      get { return this.datafinefiltro; }
      set { this.datafinefiltro = value;  }
    }
    public DateTime DataDocumento
    {
      get { return this.datadocumento; }
      set
      {
        this.datadocumento = value;
        OnPropertyChanged("DataDocumento");
      }
    }

    public int UltimoNumero
    {
      get { return this.ultimonumero; }
      set
      {
        this.ultimonumero = value; 
        OnPropertyChanged(nameof(UltimoNumero));
      }
    }

    public ObservableCollection<InfoParcella> InfoParcelle
    {
      get { return this.infoparcelle; }
      set
      {
        this.infoparcelle = value;
        OnPropertyChanged("InfoParcelle");
      }
    }
    public ObservableCollection<InfoParcella> InfoFatture
    {
      get { return this.infofatture; }
      set
      {
        this.infofatture = value;
        OnPropertyChanged("InfoFatture");
      }
    }
    /// <summary>
    /// Starts at InfoGlobali.AnnoCorrente in the constructor and can then be changed before
    /// CalcolaParcella runs.
    /// </summary>
    public int AnnoParcellazione
    {
      get { return this.annoparcellazione; }
      set
      {
        this.annoparcellazione = value;
        OnPropertyChanged("AnnoParcellazione");
      }
    }
    /// <summary>
    /// Starts at InfoGlobali.MeseCorrente and is paired with AnnoParcellazione when a calculation
    /// is started.
    /// </summary>
    public int MeseParcellazione
    {
      get { return this.meseparcellazione; }
      set
      {
        this.meseparcellazione = value;
        OnPropertyChanged("MeseParcellazione");
      }
    }
    public ObservableCollection<Tabelle> UnitadiMisura
    {
      get { return this.unitadimisura; }
      set
      {
        this.unitadimisura = value;
        OnPropertyChanged(nameof(UnitadiMisura));
      }
    }
    /// <summary>
    /// Filled in the constructor with three fixed codes, O, S and A, for the kinds of service line.
    /// </summary>
    public ObservableCollection<Tabelle> TipiServizi
    {
      get { return this.tipiservizi; }
      set
      {
        this.tipiservizi = value;
        OnPropertyChanged(nameof(TipiServizi));
      }
    }
    public ObservableCollection<Studio> Studi
    {
      get { return this.studi; }
      set
      {
        this.studi = value;
        OnPropertyChanged(nameof(Studi));
      }
    }
    /// <summary>
    /// A non-null studio reloads Clienti and Servizi through CaricaDati before the change is
    /// announced, so bindings see the new lists. Setting null leaves the previous lists in place.
    /// </summary>
    public Studio StudioCorrente
    {
      get { return this.studiocorrente; }
      set
      {
        this.studiocorrente = value;
        if (this.studiocorrente != null)
          this.CaricaDati();
        OnPropertyChanged(nameof(StudioCorrente));
      }
    }
    public ObservableCollection<Articoli> Servizi
    {
      get { return this.servizi; }
      set
      {
        this.servizi = value;
        OnPropertyChanged(nameof(Servizi));
      }
    }
    public ObservableCollection<Cliente> Clienti
    {
      get { return this.clienti; }
      set
      {
        this.clienti = value;
        OnPropertyChanged(nameof(Clienti));
      }
    }

    /// <summary>
    /// Null means no client filter: the filter methods then pass a null client id to the provider.
    /// </summary>
    public Cliente ClienteFiltro
    {
      get { return this.clientefiltro; }
      set
      {
        this.clientefiltro = value;
        OnPropertyChanged(nameof(ClienteFiltro));
      }
    }
    /// <summary>
    /// Date stamped on a calculation; AggiungiMovimento reuses the statement's own DataCalcolo
    /// instead of this one.
    /// </summary>
    public DateTime DataCalcolo
    {
      get { return this.datacalcolo; }
      set
      {
        this.datacalcolo = value;
        OnPropertyChanged(nameof(DataCalcolo));
      }
    }
    /// <summary>
    /// Movement being edited by WPFMovimento. AggiungiMovimento creates it and fills it before the
    /// dialog opens.
    /// </summary>
    public Movimentiparcellazione MovimentoCorrente
    {
      get { return this.movimentocorrente; }
      set { this.movimentocorrente = value; OnPropertyChanged(nameof(MovimentoCorrente)); }
    }
    
   
    /// <summary>
    /// Choices for the FE section, with a blank first entry so that no section can be chosen.
    /// </summary>
    public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }
    /// <summary>
    /// Loads the studios, selects the studio linked to the current company, and fills the fixed
    /// lookup lists and the default period. When no studio matches that company, FirstOrDefault
    /// yields null and CaricaDati is skipped.
    /// </summary>
    public CalcoloParcellazioneVVM(CalcoloParcellazioneProvider provider)
    {
      this.provider = provider;
      this.Studi = provider.GetStudi();
      // With no studios the user is told and the page is asked to close; the constructor still
      // runs to the end.
      if (this.Studi == null || this.Studi.Count == 0)
      {
        MessageBox.Show("Nessun azienda collegata agli studi");
        InfoGlobali.ChiudiPagina("CalcoloParcellazione");
      }

      // Setting StudioCorrente also loads bridator clients and services through CaricaDati, so this
      // assignment must stay after provider is set.
      this.StudioCorrente = this.Studi.FirstOrDefault(x => x.Id == GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetIdStudio(InfoGlobali.IdAziendaCorrente));
      this.TipiServizi = new ObservableCollection<Tabelle>();
      this.TipiServizi.Add(new Tabelle() { Codice = "O", Descrizione = "Onorario" });
      this.TipiServizi.Add(new Tabelle() { Codice = "S", Descrizione = "Spese Imponibili" });
      this.TipiServizi.Add(new Tabelle() { Codice = "A", Descrizione = "Spese Anticipate" });
      this.ListaSezioniFE = new ObservableCollection<Tabelle>();
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "", Descrizione = "" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "OA", Descrizione = "Ordine acquisto" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "CO", Descrizione = "Dati contratto" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "CV", Descrizione = "Dati convenzione" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "RI", Descrizione = "Dati ricezione" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "FC", Descrizione = "Fatture collegate" });
      this.ListaSezioniFE.Add(new Tabelle() { Codice = "BO", Descrizione = "Dati DDT" });
      this.MeseParcellazione = InfoGlobali.MeseCorrente;
      this.AnnoParcellazione = InfoGlobali.AnnoCorrente;
      this.DataCalcolo = DateTime.Now;

    }

    /// <summary>
    /// Clients are fetched by the studio's Id and services by its IdAzienda, so both ids must be
    /// valid on the current studio.
    /// </summary>
    public void CaricaDati()
    {
      this.Clienti = this.provider.GetClienti(this.StudioCorrente.Id);
      this.Servizi = provider.GetServizi(this.StudioCorrente.IdAzienda);
    }

    public void Esci()
    {
      InfoGlobali.ChiudiPagina("CalcoloParcellazione");
    }

    /// <summary>
    /// The wait cursor stays on for the whole synchronous provider call and is reset to the arrow
    /// only after the message box closes.
    /// </summary>
    internal void CalcolaParcella()
    {
      Mouse.OverrideCursor = Cursors.Wait;
      // A null ClienteFiltro is passed through unchanged, and the provider decides what that
      // means.
      provider.CalcoloParcella(this.StudioCorrente, this.ClienteFiltro, this.MeseParcellazione, this.AnnoParcellazione, this.DataCalcolo);
      MessageBox.Show("Fine calcolo");
      Mouse.OverrideCursor = Cursors.Arrow;
    }

    /// <summary>
    /// Opens the statements page for the whole current year (January 1 to December 31) and loads
    /// the list before the page is shown.
    /// </summary>
    internal void GestioneParcelle()
    {
      this.TipoVisualizzazione = "P";
      this.DataInizioFiltro = new DateTime(DateTime.Now.Year, 1, 1);
      this.DataFineFiltro = new DateTime(DateTime.Now.Year, 12, 31);
      FiltraParcelle();
      InfoPage.VediPage<UCCalcoloParcellazioneGestione>(this.ListaUC, this);
    }

    /// <summary>
    /// Queries statements for the studio's company, the optional client and the date range, and
    /// replaces the InfoParcelle collection instead of editing it.
    /// </summary>
    public void FiltraParcelle()
    {
      // The client Id is narrowed to short? to match the provider's parameter.
      this.InfoParcelle = this.provider.GetInfoParcelle(StudioCorrente.IdAzienda,this.ClienteFiltro == null ? null : (short?)this.ClienteFiltro.Id, this.DataInizioFiltro, this.DataFineFiltro);
    }

    internal void VaiCalcolo()
    {
      InfoPage.VediPage<UCCalcoloParcellazione>(this.ListaUC, this);
    }

    /// <summary>
    /// Loads the full statement by id into ParcellaCorrente, which the detail page binds to.
    /// </summary>
    internal void VisualizzaParcella(InfoParcella infoParcella)
    {
      this.ParcellaCorrente = this.provider.GetParcella(infoParcella.Id);
      InfoPage.VediPage<UCCalcoloParcellazioneVisualizza>(this.ListaUC, this);
    }

    /// <summary>
    /// Collects the ids of the ticked statements and deletes them only after a Yes. With nothing
    /// ticked it returns before asking.
    /// </summary>
    internal void CancellaParcelle()
    {
      ObservableCollection<int> lista = new ObservableCollection<int>(this.InfoParcelle.Where(x=> x.Selezionata).Select(x=> x.Id));
      if (lista.Count == 0)
        return;
      MessageBoxResult mr = MessageBox.Show("Confermi la cancellazione delle parcelle selezionate?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo);
      if (mr == MessageBoxResult.Yes)
        this.provider.CancellaParcelle(lista);
      // The list is reloaded after either answer, so any ticks on rows that were kept are cleared.
      FiltraParcelle();
    }

    /// <summary>
    /// Builds one proforma report for all ticked statements: each statement is loaded with its
    /// client data and a title from its calculation date, and its lines are added to one shared
    /// list.
    /// </summary>
    public void StampaParcella()
    {
      ObservableCollection<Parcella>  parcelle= new ObservableCollection<Parcella>();
      ObservableCollection<RigoDocumento>  righi= new ObservableCollection<RigoDocumento>();
      List<object> oggetti = new List<object>();
      foreach (InfoParcella item in this.InfoParcelle.Where(x=> x.Selezionata).ToList())
      {
        Parcella parcella=provider.GetParcella(item.Id);
        parcella.DatiCliente = provider.GetDatiAnagrafici(parcella.IdCliente, "C");
        parcella.TipoDoc = $"Proforma fattura del {parcella.DataCalcolo.ToString("dd/MM/yyyy")}";
        parcelle.Add(parcella);
        foreach (RigoDocumento sub in provider.GetRighi(item.Id))
          righi.Add(sub);
        // When FE data has a document description, it is added as an extra description-only line
        // bound to the statement by IdParcella.
        if (parcella.DatiFe != null && !string.IsNullOrEmpty(parcella.DatiFe.DescrizioneDocumento))
          righi.Add(new RigoDocumento() { IdParcella = parcella.Id, Descrizione = parcella.DatiFe.DescrizioneDocumento });
      }
      // With nothing ticked no report is opened. The Avviso parameter stays empty in this print,
      // unlike the invoice print and the emails.
      if (parcelle.Count != 0)
      {
        oggetti.Add(parcelle);
        oggetti.Add(righi);
        // Report parameters shared by all documents: the company header and bank come from the
        // studio's IdAzienda, and payment terms are always empty.
        List<ParametriReport> listaparams = new List<ParametriReport>()
        {
           new ParametriReport() { Nome = "Intestazione", Valore =  provider.GetDatiAnagrafici(StudioCorrente.IdAzienda,"A") },
           new ParametriReport() { Nome = "BancaAppoggio", Valore = provider.GetDatiBanca(StudioCorrente.IdAzienda) }, 
           new ParametriReport() { Nome = "CondizioniPagamento", Valore = string.Empty }, 
              new ParametriReport() { Nome= "Avviso", Valore = string.Empty }
 
        };
        // The report takes the statements and their lines as two separate sources, in this order;
        // each line is tied to bridator statement through IdParcella.
        ElsatixRepo dr = new ElsatixRepo("CalcoloParcellazione", oggetti, "Documento.rdlc", listaparams, true, "CorpoDocumento");
        dr.ShowDialog();
      }
    }

    /// <summary>
    /// Builds a separate single-statement report, PDF and message for each ticked statement, using
    /// the same steps as StampaParcella.
    /// </summary>
    internal void InviaEmailParcella()
    {
      // Each selected statement is rendered and sent as bridator own email with bridator own PDF.
      foreach (InfoParcella infoparcella in this.InfoParcelle.Where(x => x.Selezionata))
      {
        ObservableCollection<Parcella> parcelle = new ObservableCollection<Parcella>();
        ObservableCollection<RigoDocumento> righi = new ObservableCollection<RigoDocumento>();
        List<object> oggetti = new List<object>();
        Parcella parcella = provider.GetParcella(infoparcella.Id);
        // The client's address is fetched before anything is rendered, so a client without one
        // gets only a warning and no PDF.
        string email = provider.GetEmailCliente(parcella.IdCliente);
        if (string.IsNullOrWhiteSpace(email))
        {
          MessageBox.Show("Impossibile inviare la parcella per mancanza indirizzo del cliente");
        }
        else
        {
          parcella.DatiCliente = provider.GetDatiAnagrafici(parcella.IdCliente, "C");
          parcella.TipoDoc = $"Proforma fattura del {parcella.DataCalcolo.ToString("dd/MM/yyyy")}";
          parcelle.Add(parcella);
          ObservableCollection<RigoDocumento> righitemp = provider.GetRighi(infoparcella.Id);
          foreach (RigoDocumento subitem in righitemp)
            righi.Add(subitem);
          if (parcella.DatiFe != null && !string.IsNullOrEmpty(parcella.DatiFe.DescrizioneDocumento))
            righi.Add(new RigoDocumento() { IdParcella = parcella.Id, Descrizione = parcella.DatiFe.DescrizioneDocumento });
          oggetti.Add(parcelle);
          oggetti.Add(righi);
          // At this point parcelle always holds the one statement just added, so this check always
          // passes.
          if (parcelle.Count != 0)
          {
            List<ParametriReport> listaparams = new List<ParametriReport>()
            {
               new ParametriReport() { Nome = "Intestazione", Valore =  provider.GetDatiAnagrafici(StudioCorrente.IdAzienda,"A") },
               new ParametriReport() { Nome = "BancaAppoggio", Valore = provider.GetDatiBanca(StudioCorrente.IdAzienda) }, 
               new ParametriReport() { Nome = "CondizioniPagamento", Valore = string.Empty }, 
              new ParametriReport() { Nome= "Avviso", Valore = this.StudioCorrente.RitenutaAcconto == null ? string.Empty : "Ritenuta d'acconto da versare a cura del committente entro il giorno 16 del mese successivo utilizzando il mod. F24 con il codice tributo 1040"}
            };
            ElsatixRepo dr = new ElsatixRepo("CalcoloParcellazione", oggetti, "Documento.rdlc", listaparams, true, "CorpoDocumento");
            // Shared temporary export folder under the configured server and share; it is created
            // on first use.
            DirectoryInfo di = new DirectoryInfo($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\parcellazionetemp\");
            if (!di.Exists)
              di.Create();
            // Every file in the folder is deleted before each PDF is written, so it holds at most
            // the current document.
            foreach (FileInfo file in di.GetFiles())
            {
              file.Delete();
            }
            var sb = new StringBuilder("Gentile cliente,");
            sb.AppendLine("in allegato a questa comunicazione ti inviamo copia in formato PDF della parcella.");
            // Extra paragraph about bank details, added only for licence code "21" together with
            // studio Id 1.
            if (InfoGlobali.LicenzaUso == "21" && this.StudioCorrente.Id ==1)
            {
              sb.AppendLine("");
              sb.AppendLine("Si chiede di porre attenzione alle nuove coordinate bancarie indicate nella parcella stessa.");
            }
            string oggettomail = "Parcella";
            // The base name comes from the lowercased subject, so every statement is written to
            // the same path. The attachment below is this path with ".pdf" added.
            string percorsofilepdf = di.FullName + oggettomail.ToLower() ;
            dr.StampaDirettaPDF(percorsofilepdf);

            // The last two flags are passed as given. A Memorandum is recorded only when SendEmail
            // returns true.
            if (Email.SendEmail(new StringBuilder(email), oggettomail, sb.ToString(), percorsofilepdf + ".pdf", this.AccountInvio.Id, true, true))
            {
              // Sent mail is logged as an "E" memorandum with recipient, subject, body and
              // attachment path, but only when a technician is set for the user.
              if (InfoGlobali.TecnicoUtente.HasValue)
              {
                Memorandum com = new Memorandum();
                com.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                com.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = email });
                com.Oggetto = oggettomail;
                com.Corpo = sb.ToString();
                com.Allegati = percorsofilepdf+".pdf";
                com.Tipo = "E";
                com.DataOraRegistrazione = DateTime.Now;
                Comunicazioni.AggiornaMemorandum(com);
              }
            }
          }
        }
      }
      MessageBox.Show("Invio effettuato con successo");

    }

    /// <summary>
    /// Turns ticked statements into invoices once the user confirms, then opens the payment page
    /// showing the new invoices.
    /// </summary>
    public void EmissioneFattura()
    {
      if (this.InfoParcelle.Count(x => x.Selezionata) == 0)
        return;
      MessageBoxResult mr;
      // A missing tax code only warns; choosing Yes still continues to the general confirmation.
      if (this.StudioCorrente.CodiceTributo == null)
      {
        mr = MessageBox.Show("Codice tributo mancante nei dati professionista dell'azienda corrispondente allo studio corrente. Confermi l'emissione della fattura", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
        if (mr == MessageBoxResult.No)
          return;
      }
      mr = MessageBox.Show("Confermi l'emissione delle fatture per le parcelle selezionate", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
      if (mr == MessageBoxResult.No)
        return;
      this.DataDocumento = DateTime.Now;
      // The "FATTPARC" number is fetched for the studio's company code and the current year, and
      // DataDocumento starts as now; the invoice dialog receives both through this instance.
      this.UltimoNumero = Varie.GetNumerazione("FATTPARC", (int)this.StudioCorrente.CodiceAzienda, 1, DateTime.Now.Year, 1, null, false);
      WPFCalcoloParcellazioneFatture wpf = new WPFCalcoloParcellazioneFatture(this);
      wpf.ShowDialog();
      // Only an explicit false result stops here; a dialog that closes with no result goes on to
      // issue the invoices.
      if (wpf.DialogResult.HasValue && !wpf.DialogResult.Value)
        return;
      // InfoFatture is replaced with only the invoices issued now, which the payment page then
      // lists.
      this.InfoFatture = new ObservableCollection<InfoParcella>();
      foreach (InfoParcella infoparcella in this.InfoParcelle.Where(x=> x.Selezionata))
      {
        // Each invoice gets the studio's IdAnagrafica and the DataDocumento left by the dialog.
        this.provider.EmettiFattura(this.StudioCorrente.IdAnagrafica, infoparcella, this.DataDocumento);
        // The row stays ticked, so the payment page opens with all the new invoices selected.
        infoparcella.Selezionata = true;
        this.InfoFatture.Add(infoparcella);
      }
      GestioneFattureIncassate();
    }

    /// <summary>
    /// Loads invoices with the current client filter and date range, leaving the range as it is.
    /// </summary>
    internal void GestioneFatture()
    {
      this.TipoVisualizzazione = "T";
      this.InfoFatture = this.provider.GetInfoFatture(StudioCorrente.IdAzienda, this.ClienteFiltro == null ? null : (short?)this.ClienteFiltro.Id, this.DataInizioFiltro, this.DataFineFiltro);
      InfoPage.VediPage<UCCalcoloParcellazioneFatture>(this.ListaUC, this);
    }

    /// <summary>
    /// Same flow as StampaParcella, but over ticked invoices: the title uses the invoice number and
    /// date, and the withholding notice is included.
    /// </summary>
    internal void StampaFattura()
    {
      ObservableCollection<Parcella> parcelle = new ObservableCollection<Parcella>();
      ObservableCollection<RigoDocumento> righi = new ObservableCollection<RigoDocumento>();
      List<object> oggetti = new List<object>();
      foreach (InfoParcella item in this.InfoFatture.Where(x => x.Selezionata).ToList())
      {
        Parcella parcella = provider.GetParcella(item.Id);
        parcella.DatiCliente = provider.GetDatiAnagrafici(parcella.IdCliente, "C");
        // DataFattura.Value requires every ticked row to have an invoice date; a statement without
        // one would throw here.
        parcella.TipoDoc = $"Fattura n. {parcella.NumeroFattura.ToString()} del {parcella.DataFattura.Value.ToString("dd/MM/yyyy")}";
        parcelle.Add(parcella);
        foreach (RigoDocumento sub in provider.GetRighi(item.Id))
          righi.Add(sub);
        if (parcella.DatiFe != null && !string.IsNullOrEmpty(parcella.DatiFe.DescrizioneDocumento))
          righi.Add(new RigoDocumento() { IdParcella = parcella.Id, Descrizione = parcella.DatiFe.DescrizioneDocumento });
      }
      oggetti.Add(parcelle);
      oggetti.Add(righi);
      if (parcelle.Count != 0)
      {
        List<ParametriReport> listaparams = new List<ParametriReport>()
        {
           new ParametriReport() { Nome = "Intestazione", Valore =  provider.GetDatiAnagrafici(StudioCorrente.IdAzienda,"A") },
           new ParametriReport() { Nome = "BancaAppoggio", Valore = provider.GetDatiBanca(StudioCorrente.IdAzienda) }, 
           new ParametriReport() { Nome = "CondizioniPagamento", Valore = string.Empty }, 
              new ParametriReport() { Nome= "Avviso", Valore = this.StudioCorrente.RitenutaAcconto == null ? string.Empty : "Ritenuta d'acconto da versare a cura del committente entro il giorno 16 del mese successivo utilizzando il mod. F24 con il codice tributo 1040"}
 
        };
        ElsatixRepo dr = new ElsatixRepo("CalcoloParcellazione", oggetti, "Documento.rdlc", listaparams, true, "CorpoDocumento");
        dr.ShowDialog();
      }
    }

    /// <summary>
    /// Same per-document flow as InviaEmailParcella, applied to ticked invoices, with an invoice
    /// subject and a body that names the invoice.
    /// </summary>
    internal void InviaEmailFattura()
    {
      foreach (InfoParcella infoparcella in this.InfoFatture.Where(x => x.Selezionata))
      {
        ObservableCollection<Parcella> parcelle = new ObservableCollection<Parcella>();
        ObservableCollection<RigoDocumento> righi = new ObservableCollection<RigoDocumento>();
        List<object> oggetti = new List<object>();
        Parcella parcella = provider.GetParcella(infoparcella.Id);
        string email = provider.GetEmailCliente(parcella.IdCliente);
        if (string.IsNullOrWhiteSpace(email))
        {
          // A missing address skips only this invoice; the message names bridator number so the user
          // knows which one.
          MessageBox.Show($"Impossibile inviare la fattura n. {parcella.NumeroFattura.ToString()} per mancanza indirizzo del cliente");
        }
        else
        {
          parcella.DatiCliente = provider.GetDatiAnagrafici(parcella.IdCliente, "C");
          parcella.TipoDoc = $"Fattura n. {parcella.NumeroFattura.ToString()} del {parcella.DataFattura.Value.ToString("dd/MM/yyyy")}";
          parcelle.Add(parcella);
          ObservableCollection<RigoDocumento> righitemp = provider.GetRighi(infoparcella.Id);
          foreach (RigoDocumento subitem in righitemp)
            righi.Add(subitem);
          if (parcella.DatiFe != null && !string.IsNullOrEmpty(parcella.DatiFe.DescrizioneDocumento))
            righi.Add(new RigoDocumento() { IdParcella = parcella.Id, Descrizione = parcella.DatiFe.DescrizioneDocumento });
          oggetti.Add(parcelle);
          oggetti.Add(righi);
          if (parcelle.Count != 0)
          {
            List<ParametriReport> listaparams = new List<ParametriReport>()
            {
               new ParametriReport() { Nome = "Intestazione", Valore =  provider.GetDatiAnagrafici(StudioCorrente.IdAzienda,"A") },
               new ParametriReport() { Nome = "BancaAppoggio", Valore = provider.GetDatiBanca(StudioCorrente.IdAzienda) }, 
               new ParametriReport() { Nome = "CondizioniPagamento", Valore = string.Empty }, 
              new ParametriReport() { Nome= "Avviso", Valore = this.StudioCorrente.RitenutaAcconto == null ? string.Empty : "Ritenuta d'acconto da versare a cura del committente entro il giorno 16 del mese successivo utilizzando il mod. F24 con il codice tributo 1040"}
            };
            ElsatixRepo dr = new ElsatixRepo("CalcoloParcellazione", oggetti, "Documento.rdlc", listaparams, true, "CorpoDocumento");
            DirectoryInfo di = new DirectoryInfo($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\parcellazionetemp\");
            if (!di.Exists)
              di.Create();
            foreach (FileInfo file in di.GetFiles())
            {
              file.Delete();
            }
            var sb = new StringBuilder("Gentile cliente,");
            // The number and date in the body come from the list row, while the report title uses
            // the loaded statement.
            sb.AppendLine($"in allegato a questa comunicazione ti inviamo copia in formato PDF della fattura numero {infoparcella.NumeroFattura.ToString()} del {infoparcella.DataFattura.Value.ToString("dd/MM/yyyy")}" );
            sb.AppendLine("Ti informiamo inoltre che il documento è disponibile anche online sul portale “Fatture e Corrispettivi” dell’Agenzia delle Entrate");
            if (InfoGlobali.LicenzaUso == "21" && this.StudioCorrente.Id == 1)
            {
              sb.AppendLine("");
              sb.AppendLine("Si chiede di porre attenzione alle nuove coordinate bancarie indicate in fattura.");
            }
            // This subject also becomes the lowercased PDF file name, so changing it changes the
            // attachment name.
            string oggettomail = "Fatturazione Elettronica - Copia di cortesia";
            string percorsofilepdf = di.FullName + oggettomail.ToLower();
            dr.StampaDirettaPDF(percorsofilepdf);

            if (Email.SendEmail(new StringBuilder(email), oggettomail, sb.ToString(), percorsofilepdf + ".pdf", this.AccountInvio.Id, true, true))
            {
              if (InfoGlobali.TecnicoUtente.HasValue)
              {
                Memorandum com = new Memorandum();
                com.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                com.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = email });
                com.Oggetto = oggettomail;
                com.Corpo = sb.ToString();
                com.Allegati = percorsofilepdf + ".pdf";
                com.Tipo = "E";
                com.DataOraRegistrazione = DateTime.Now;
                Comunicazioni.AggiornaMemorandum(com);
              }
            }
          }
        }
      }
      MessageBox.Show("Invio effettuato con successo");

    }

    /// <summary>
    /// Reloads InfoFatture with the studio's company, optional client and date range, as
    /// GestioneFatture does, without changing page.
    /// </summary>
    public void FiltraFatture()
    {
      this.InfoFatture = this.provider.GetInfoFatture(StudioCorrente.IdAzienda, this.ClienteFiltro == null ? null : (short?)this.ClienteFiltro.Id, this.DataInizioFiltro, this.DataFineFiltro);
    }

    /// <summary>
    /// Sends the ids of the ticked invoices to the provider, ordered from highest invoice number
    /// down, with no confirmation, and then reloads the list.
    /// </summary>
    internal void CancellaFatture()
    {
      ObservableCollection<InfoParcella> infoPfatture = new ObservableCollection<InfoParcella>(this.InfoFatture.Where(x=> x.Selezionata).OrderByDescending(x=> x.NumeroFattura));
      ObservableCollection<int> idParcella = new ObservableCollection<int>(infoPfatture.Select(x=> x.Id));
      provider.CancellaFatture(idParcella,StudioCorrente.IdAzienda);
      FiltraFatture();
    }

    /// <summary>
    /// Adds a manual movement to the statement on screen, then recalculates that statement for its
    /// client and period and reloads it.
    /// </summary>
    internal void AggiungiMovimento()
    {
      // Returns unless IsNullOrZero reports the invoice number as null or zero, so only statements
      // without an invoice number get new movements.
      if (!FunzioniNumeriche.IsNullOrZero(this.parcellacorrente.NumeroFattura))
        return;
      this.MovimentoCorrente = new Movimentiparcellazione();
      this.MovimentoCorrente.IdAzienda = this.ParcellaCorrente.IdAzienda;
      this.MovimentoCorrente.IdCliente = this.ParcellaCorrente.IdCliente;
      this.MovimentoCorrente.IdParcella = this.ParcellaCorrente.Id;
      // MeseCalcolo holds year times 100 plus month: for 202403, 202403 / 100 = 2024 and 202403 %
      // 100 = 3, so the movement is dated on the first day of March 2024.
      this.MovimentoCorrente.Data = new DateTime( this.ParcellaCorrente.MeseCalcolo /100 , this.ParcellaCorrente.MeseCalcolo % 100, 1);
      this.MovimentoCorrente.swManuale = true;
      WPFMovimento wpf = new WPFMovimento(this);
      if(wpf.ShowDialog().GetValueOrDefault())
      {
        this.provider.AggiornaMovimento(this.MovimentoCorrente);
        // First throws if the statement's client is not in Clienti, so the statement must belong
        // to the current studio's client list.
        Cliente UnCliente = this.Clienti.First(x=> x.Id == this.ParcellaCorrente.IdCliente);
        // The recalculation splits MeseCalcolo the same way (month from % 100, year from / 100)
        // and keeps the statement's original calculation date.
        this.provider.CalcoloParcella(this.StudioCorrente, UnCliente , this.ParcellaCorrente.MeseCalcolo % 100, this.ParcellaCorrente.MeseCalcolo / 100, this.ParcellaCorrente.DataCalcolo);
        // After recalculation the statement is fetched again by studio, client, period and date,
        // because the old ParcellaCorrente may no longer match what was stored.
        this.ParcellaCorrente = this.provider.GetPrimaParcella(this.StudioCorrente, UnCliente , this.ParcellaCorrente.MeseCalcolo % 100, this.ParcellaCorrente.MeseCalcolo / 100, this.ParcellaCorrente.DataCalcolo);
      }
    }

    /// <summary>
    /// Shows the payment page over the InfoFatture list as it stands, without reloading it.
    /// </summary>
    internal void GestioneFattureIncassate()
    {
      this.TipoVisualizzazione = "T";
      InfoPage.VediPage<UCCalcoloParcellazioneFattureIncassate>(this.ListaUC, this);
    }

    /// <summary>
    /// Each ticked invoice is passed to IncassaFattura by id; GestioneParcelle then returns to the
    /// statements page and resets the range to the current year.
    /// </summary>
    internal void IncassaFatture()
    {
      foreach (InfoParcella infoParcella in this.InfoFatture.Where(x => x.Selezionata))
        this.provider.IncassaFattura(infoParcella.Id);
      GestioneParcelle();
    }

    /// <summary>
    /// Loads the statement and creates empty FE objects where they are missing, so the dialog
    /// always binds to non-null data.
    /// </summary>
    internal void GestioneDatiFe(int idfattura)
    {
      this.ParcellaCorrente = this.provider.GetParcella(idfattura);
      if (this.ParcellaCorrente.DatiFe == null)
        this.ParcellaCorrente.DatiFe = new LibreriaMagazzino.Model.Datife();
      if (this.ParcellaCorrente.DatiFeDoc == null)
        this.ParcellaCorrente.DatiFeDoc = new LibreriaMagazzino.Model.Datifedocumenti();
      WPFCalcoloParcellazioneDatiFe wpf = new WPFCalcoloParcellazioneDatiFe(this);
      wpf.ShowDialog();
      // Here both a null and a false result cancel, so data is saved only after an explicit
      // confirmation.
      if ( !wpf.DialogResult.HasValue || !wpf.DialogResult.Value)
        return;
      this.provider.AggiornaDatiFe(this.ParcellaCorrente);
    }
  }
}
