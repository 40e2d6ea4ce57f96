/*
 * Backs a WPF view that lists effects filtered by activity, customer or supplier, date range and
 * type, and that records or reverses an unpaid effect. The constructor loads lookup lists and
 * default filters. LeggiEffetti must fill ListaEffetti before InsolutoEffetto or
 * CancellaInsolutoEffetto run, because both look the chosen effect up there by id. InsolutoEffetto
 * may build an accounting entry in PNCorrente through repeated ScriviPNC calls. It then copies the
 * effect and its due-date records with DataNuovaScadenza and links each old record to its copy.
 * CancellaInsolutoEffetto follows those links back, deletes the copies and the entry, and clears
 * the flags.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Collections.ObjectModel;
using EffettiInsoluti.Model;
using EffettiInsoluti.DataAccess;
using System.Windows.Controls;
using Controlli.Command;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.Model;
using System.Windows;
using Libreria.GestioneTabelle;
using Libreria;
using LibreriaContabilita;
using EffettiInsoluti;
using Varie = Libreria.Varie;

namespace EffettiInsoluti.VVModel
{
    public class EffettiInsolutiVVM : INotifyPropertyChanged
    {
        #region Fields
        /// <summary>
        /// Stack of user controls for the hosting page; Page1 creates it with initial capacity 20
        /// and pushes the effects view as its first element.
        /// </summary>
        public Stack<UserControl> ListaUC;
            

        /// <summary>
        /// oggetto che restituisce i dati in formato oggetti del model
        /// </summary>
        private EffettiInsolutiProvider provider;

        /// <summary>
        /// ATTIVITA' CORRENTE
        /// </summary>
        private Aziendeattivita attivitacorrente;

        /// <summary>
        /// LISTA ATTIVITA'
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivita;
        
        /// <summary>
        /// CLIFOR CORRENTE
        /// </summary>
        private ClientiFornitori cliforcorrente;


        #endregion

        #region Properties
        /// <summary>
        /// Runs LeggiEffetti; the button bound to it is enabled only while AbilitaVisualizzaCommand
        /// returns true.
        /// </summary>
        public DelegateCommand VisualizzaCommand { get; private set; }
        /// <summary>
        /// Loaded in the constructor from InfoGlobali.IdAziendaCorrente; its Id, Codice,
        /// IdAnagrafica, EsercizioCorrente and StrutturaBilancio feed the lists, the filters and
        /// the accounting entry.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Set to the first loaded activity by the constructor; its Id filters LeggiEffetti and
        /// goes on the entry, and its Codice selects the registration number series.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get
            {
                return attivitacorrente;
            }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        public ClientiFornitori CliforCorrente
        {
            get
            {
                return cliforcorrente;
            }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }
        /// <summary>
        /// Binding sources filled once in the constructor; ListaCausali is also searched by id when
        /// an unpaid entry is built.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }        
        public ObservableCollection<Conticorrenti> ListaIban { get; set; }

        /// <summary>
        /// Its IdCausaleInsolutoEfetto decides whether InsolutoEffetto writes an accounting entry:
        /// null or zero skips it.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }
    
    
        /// <summary>
        /// DALLA DATA FILTRO
        /// </summary>
        private DateTime? dalladataFiltro;
        /// <summary>
        /// Defaults to 1 January of the company's current fiscal year and is passed as the lower
        /// date bound to LeggiEffetti.
        /// </summary>
        public DateTime? DallaDataFiltro
        {
            get
            {
                return dalladataFiltro;
            }
            set
            {
                dalladataFiltro = value;
                OnPropertyChanged("DallaDataFiltro");
            }
        }
        /// <summary>
        /// ALLA DATA FILTRO
        /// </summary>
        private DateTime? alladataFiltro;
        public DateTime? AllaDataFiltro
        {
            get
            {
                return alladataFiltro;
            }
            set
            {
                alladataFiltro = value;
                OnPropertyChanged("AllaDataFiltro");
            }
        }
        /// <summary>
        /// TIPO EFFETTO FILTRO
        /// </summary>
        private string tipoeffettofiltro;
        /// <summary>
        /// Effect type code passed to LeggiEffetti; defaults to "RB", and the "Tutti" row of
        /// ListaTipiEffetti carries a null code.
        /// </summary>
        public string TipoEffettoFiltro
        {
            get
            {
                return tipoeffettofiltro;
            }
            set
            {
                tipoeffettofiltro = value;
                OnPropertyChanged("TipoEffettoFiltro");
            }
        }
        /// <summary>
        /// ID CLIENTE FILTRO
        /// </summary>
        private int? idcliforFiltro;
        /// <summary>
        /// Customer or supplier id used as a filter; while null or zero, VisualizzaCommand stays
        /// disabled.
        /// </summary>
        public int? IdCliforFiltro
        {
            get
            {
                return idcliforFiltro;
            }
            set
            {
                idcliforFiltro = value;
                OnPropertyChanged("IdCliforFiltro");
            }
        }
      
        /// <summary>
        /// DATA REGISTRAZIONE INSOLUTO EFFETTO
        /// </summary>
        private DateTime dataregistrazione;
        /// <summary>
        /// Date of the unpaid accounting entry; its year also becomes the entry's fiscal year and
        /// picks the numbering year.
        /// </summary>
        public DateTime DataRegistrazione
        {
            get
            {
                return dataregistrazione;
            }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        /// <summary>
        /// DATA NUOVA SCADENZA INSOLUTO EFFETTO
        /// </summary>
        private DateTime datanuovascadenza;
        /// <summary>
        /// Due date given both to the copied effect and to every copied due-date record that
        /// InsolutoEffetto creates.
        /// </summary>
        public DateTime DataNuovaScadenza
        {
            get
            {
                return datanuovascadenza;
            }
            set
            {
                datanuovascadenza = value;
                OnPropertyChanged("DataNuovaScadenza");
            }
        }
        /// <summary>
        /// VALORE ONERI BANCARI
        /// </summary>
        private decimal oneribancari;
        /// <summary>
        /// Bank charges: with an effect of 1000 and charges of 5, the CA row gets avere 1005 and
        /// the SB row dare 5, while the customer row gets dare 1000.
        /// </summary>
        public decimal OneriBancari
        {
            get
            {
                return oneribancari;
            }
            set
            {
                oneribancari = value;
                OnPropertyChanged("OneriBancari");
            }
        }
        
        /// <summary>
        /// LISTA EFFETTI
        /// </summary>
        private ObservableCollection<Effetti> listaeffetti;
        public ObservableCollection<Effetti> ListaEffetti
        {
            get
            {
                return listaeffetti;
            }
            set
            {
                listaeffetti = value;
                OnPropertyChanged("ListaEffetti");
            }
        }
        /// <summary>
        /// EFFETTO CORRENTE
        /// </summary>
        private Effetti effettocorrente;
        /// <summary>
        /// Set from ListaEffetti at the start of InsolutoEffetto and CancellaInsolutoEffetto; First
        /// throws if no effect has the given id.
        /// </summary>
        public Effetti EffettoCorrente
        {
            get
            {
                return effettocorrente;
            }
            set
            {
                effettocorrente = value;
                OnPropertyChanged("EffettoCorrente");
            }
        }
        /// <summary>
        /// PN CORRENTE
        /// </summary>
        private Primanota pncorrente;
        /// <summary>
        /// Accounting entry built afresh on each InsolutoEffetto call; ScriviPNC adds and merges
        /// rows in its ListaConti.
        /// </summary>
        public Primanota PNCorrente
        {
            get
            {
                return pncorrente;
            }
            set
            {
                pncorrente = value;
                OnPropertyChanged("PNCorrente");
            }
        }
        /// <summary>
        /// RIGO MOVCON
        /// </summary>
        private int rigomovcon;
        /// <summary>
        /// Last row number handed out by ScriviPNC, that is the highest existing Rigo plus one.
        /// </summary>
        public int RigoMovcon
        {
            get
            {
                return rigomovcon;
            }
            set
            {
                rigomovcon = value;
                OnPropertyChanged("RigoMovcon");
            }
        }
        




        #endregion

        #region Constructors
        System.Windows.Controls.ToolTip tooltip = new System.Windows.Controls.ToolTip();

        /// <summary>
        /// AziendaCorrente is loaded first because the bank accounts and the default dates depend
        /// on it. The constructor needs at least one activity and a fiscal year set on the company,
        /// since First and Value throw otherwise.
        /// </summary>
        public EffettiInsolutiVVM(EffettiInsolutiProvider provider)
        {
            this.provider = provider;
            this.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
       
            // Only rows of table 7 with Sottotipo "E" become selectable effect types.
            ListaTipiEffetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle(7, default(ValoreNullo)).Where(x => x.Sottotipo == "E"));
            // Index 0 is a "Tutti" row with a null code, so the list offers a no-filter choice.
            ListaTipiEffetti.Insert(0, new Tabelle() { Codice = null, Descrizione = "Tutti" });

            ListaAttivita = this.provider.CaricaAttivita();
            ListaIban = provider.GetContiCorrente(AziendaCorrente.IdAnagrafica);
            ListaClientiFornitori = provider.GetClientiFornitori();
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            AttivitaCorrente = ListaAttivita.First();

            // The default range covers the whole fiscal year: for year Y, 1 January Y to 31
            // December Y.
            DallaDataFiltro = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 01, 01);
            AllaDataFiltro = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 12, 31); ;
            TipoEffettoFiltro = "RB";
            IdCliforFiltro = null;
            DataRegistrazione = DateTime.Now;
            DataNuovaScadenza = DateTime.Now;
            OneriBancari = 0;
            // DelegateCommand queries AbilitaVisualizzaCommand to decide whether the view may run
            // LeggiEffetti.
            VisualizzaCommand = new DelegateCommand(o => LeggiEffetti(), o => AbilitaVisualizzaCommand());
        }

        /// <summary>
        /// Returns true only when a non-zero customer or supplier filter is set and the user's
        /// module is active today; either failing check disables the command.
        /// </summary>
        private bool AbilitaVisualizzaCommand()
        {
         

            bool swdo= true;
            if (FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                swdo = false;
            if ((Varie.controlloattivazionemodulo((int)InfoGlobali.ModuloUtente, DateTime.Today)) != true)
                swdo = false;
            return swdo;
        }

          #endregion
        #region MetodiPublic
        /// <summary>
        /// metodo per leggere gli effetti in base ai filtri
        /// </summary>
        public void LeggiEffetti()
        {
            // Both flags are passed as true; the result replaces ListaEffetti and raises its
            // change notification, so the bound grid refreshes.
            ListaEffetti = LibreriaMagazzino.Effetti.LeggiEffetti(AttivitaCorrente.Id, IdCliforFiltro, DallaDataFiltro, AllaDataFiltro, TipoEffettoFiltro, true, true);
        }
  
        /// <summary>
        /// creazione dell'insoluto dell'effetto
        /// </summary>
        /// <param name="ideffetto"></param>
        internal void InsolutoEffetto(int ideffetto)
        {
            // Creates the unpaid copy of effect ideffetto, which must be present in ListaEffetti.
            EffettoCorrente = ListaEffetti.First(x => x.Id == ideffetto);
    
            // The dialog defaults to Yes; answering No returns before anything is written.
            if(MessageBox.Show("Confermi l'insoluto dell' effetto n." + EffettoCorrente.NumeroEffetto + " ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.Yes) ==
                MessageBoxResult.No)
                    return;
            // Stays 0 when no entry is written, so the new due-date records then get no
            // IdPrimaNotaInsoluto.
            int numprima = 0;
            // The entry is built only when module 2 is active today and a causale for unpaid
            // effects is configured in DGMagazzino.
            if (Varie.controlloattivazionemodulo(2, DateTime.Today) == true)
            {
                if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.IdCausaleInsolutoEfetto))
                {
                    // The configured causale supplies the extra description settings for the
                    // header here and for each row in ScriviPNC.
                    Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == DGMagazzino.IdCausaleInsolutoEfetto);
                    PNCorrente = new Primanota();
                    PNCorrente.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Primanotaconti>();
                    PNCorrente.ListaIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();
                    // The company id is narrowed to short to fit the entry's IdAzienda.
                    PNCorrente.IdAzienda = (short)AziendaCorrente.Id;
                    PNCorrente.IdAttivita = AttivitaCorrente.Id;

                    PNCorrente.Esercizio = DataRegistrazione.Year;
                    PNCorrente.DataRegistrazione = DataRegistrazione;
                    // The registration number comes from the "PN" series keyed by company code,
                    // activity code and the entry's fiscal year.
                    PNCorrente.NumeroRegistrazione = Varie.GetNumerazione("PN",
                   (int)AziendaCorrente.Codice,
                    (int)AttivitaCorrente.Codice, PNCorrente.Esercizio, 0, "", true);
                    PNCorrente.IdCausaleContabile = DGMagazzino.IdCausaleInsolutoEfetto.Value;
                    PNCorrente.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty,
                    PNCorrente.DescrizioneRegistrazione, causale.DescrizioneAggiuntivaTipo, causale.DescrizioneAggiuntivaDescrizione,
                    causale.DescrizioneAggiuntivaDescr1, causale.DescrizioneAggiuntivaTipo1, causale.DescrizioneAggiuntivaDescr2, causale.DescrizioneAggiuntivaTipo2);
                    // The accounting model tied to the causale is read for the company's balance
                    // structure; its rows are picked by TipoRigo below.
                    Modellicontabili modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili,AziendaCorrente.StrutturaBilancio);
                    //lettura parti del modello
                    Modellicontabiliconti modcliente = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
                    // The CA row receives the effect amount plus charges on the avere side, the PA
                    // row the effect amount on dare, and the SB row the charges on dare.
                    Modellicontabiliconti modoneri = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "CA");
                    Modellicontabiliconti modalterobanca = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "SB");
                    //insoluto effetto
                    if (!FunzioniNumeriche.IsNullOrZero(modoneri.IdScheda))
                        ScriviPNC("G", modoneri.IdScheda.Value, causale,
                       0, EffettoCorrente.ImportoEffetto + OneriBancari, modoneri.Segno,
                      false, 0, 0, 0, "");
                    // The customer row is written without checking an account id, using the
                    // effect's IdCliente and the PA row's sign.
                    ScriviPNC("C", EffettoCorrente.IdCliente, causale,
                    EffettoCorrente.ImportoEffetto, 0, modcliente.Segno,
                    false, 0, 0, 0, "");
                
                 // With zero charges this call passes zero on both sides, so ScriviPNC writes
                 // nothing.
                 if (!FunzioniNumeriche.IsNullOrZero(modalterobanca.IdScheda))
                        ScriviPNC("G", modalterobanca.IdScheda.Value, causale,
                       OneriBancari, 0, modalterobanca.Segno,
                      false, 0, 0, 0, "");


                    // The entry must be saved first so bridator Id exists before each line is stamped
                    // with it and bridator subaccount updated.
                    MovimentiContabili.AggiornaPN(PNCorrente);
                    // Rows are taken in ascending Rigo, the order in which ScriviPNC numbered
                    // them.
                    foreach (Primanotaconti movconto in PNCorrente.ListaConti.OrderBy(o => o.Rigo))
                    {
                        movconto.IdPrimaNota = PNCorrente.Id;
                        MovimentiContabili.AggiornoSottoconto(movconto);
                    }

                    // This id is stored on every new due-date record so CancellaInsolutoEffetto
                    // can find and delete the entry later.
                    numprima = PNCorrente.Id;
                }
              }
            // The copy keeps the original's data except for the new due date, a zero Id, no
            // distinta and no number, and it starts with an empty due-date list.
            Effetti insolutoeffetto = new Effetti();
            Libreria.GestioneDB.CopiaProprieta(EffettoCorrente, insolutoeffetto);
            insolutoeffetto.DataScadenza = DataNuovaScadenza;
            insolutoeffetto.Id = 0;
            insolutoeffetto.IdDistinta = null;
            insolutoeffetto.ListaScadenze= new ObservableCollection<Scadenze>();
            insolutoeffetto.NumeroDistinta = 0;
            insolutoeffetto.NumeroEffetto = null;
            // After saving, insolutoeffetto.Id is read below to link each copied due-date record
            // to this effect.
            LibreriaMagazzino.Effetti.AggiornaEffetto(insolutoeffetto);

            Libreria.PartiteAperte.Partitescadenze scadenzaold = new Libreria.PartiteAperte.Partitescadenze();
            Libreria.PartiteAperte.Partitescadenze scadenzanew = new Libreria.PartiteAperte.Partitescadenze();
            // Each due-date record of the original is copied with the new date and tied to the new
            // effect; the original is then flagged unpaid and pointed at its copy.
            foreach (Scadenze rigo in EffettoCorrente.ListaScadenze)
            {
                scadenzaold = Libreria.PartiteAperte.GetScadenza(rigo.IdScadenza);

                scadenzanew = new Libreria.PartiteAperte.Partitescadenze();
                Libreria.GestioneDB.CopiaProprieta(scadenzaold, scadenzanew);

                scadenzanew.Id = 0; //nuova scadenza
                scadenzanew.IdEffetto = 0;
                scadenzanew.Data = DataNuovaScadenza;

                scadenzanew.IdEffetto = insolutoeffetto.Id;
                // The copy starts with an empty payment list, so no payments of the original are
                // carried over.
                scadenzanew.ListaIncassi = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>();
                //scrivo l'id prima nota di riporto dell'insoluto
                if (numprima != 0 )
                    scadenzanew.IdPrimaNotaInsoluto = numprima;
                 // The copy is saved before the link is written, because scadenzanew.Id is read on
                 // the next line to fill IdNuovaScadenzaInsoluto.
                 Libreria.PartiteAperte.AggiornaScadenza(scadenzanew);

                //segno la scadenza vecchia come insoluta e scrivo l'id della nuova scadenza su campo Nuovascadenzainsoluto
                scadenzaold.swInsoluta = true;
                // This link is the one CancellaInsolutoEffetto follows to find and delete the
                // copy.
                scadenzaold.IdNuovaScadenzaInsoluto = scadenzanew.Id;

                Libreria.PartiteAperte.AggiornaScadenza(scadenzaold);



            }
            //Rileggo la lista degli effetti
            LeggiEffetti();
            // By now LeggiEffetti has reloaded the list, so the grid already shows the new effect.
            MessageBox.Show("Fine creazione insoluto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// metodo di scrittura del movimento contabile da registrare create e update
        /// </summary>
        private void ScriviPNC(string tipoconto, int idscheda, Causalicontabili causale, decimal? dare, decimal? avere, string segno,
            bool swannullabile, int? idcentrocosto, int? idappaltocommessa, int? idcantiere, string tiporigo)
        {
            // Adds one row to PNCorrente or adds amounts into a matching one; calls where both
            // amounts are null or zero return without change.
            if (FunzioniNumeriche.IsNullOrZero(dare) && FunzioniNumeriche.IsNullOrZero(avere))
                return;
            // A row matches when the account type, IdScheda and causale sign are all equal; two
            // calls on the same account therefore end up as one row.
            Primanotaconti PNCaggiorna = PNCorrente.ListaConti.FirstOrDefault(x => x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno);
            if (PNCaggiorna == null)//se non esiste la registrazione la scrive
            {
                // Row numbers continue from the highest existing Rigo: an empty entry gets 1, and
                // rows 1 and 2 lead to 3.
                if (PNCorrente.ListaConti.Count() == 0)
                    RigoMovcon = 0;
                else
                    RigoMovcon = PNCorrente.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                RigoMovcon++;
                Primanotaconti primanotaaggiunta = new Primanotaconti();
                // At this point the entry may not be saved yet; InsolutoEffetto stamps the saved
                // Id on every row after AggiornaPN.
                primanotaaggiunta.IdPrimaNota = PNCorrente.Id;
                primanotaaggiunta.Rigo = RigoMovcon;
                primanotaaggiunta.TipoConto = tipoconto;
                primanotaaggiunta.IdScheda = idscheda;
                // The row description is built from the causale's row-level extra description
                // settings, separate from the header ones.
                primanotaaggiunta.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PNCorrente, 
                    string.Empty,
                    primanotaaggiunta.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo, 
                    causale.DescrizioneAggiuntivaRigoDescrizione,
                    causale.DescrizioneAggiuntivaRigoDescr1, causale.DescrizioneAggiuntivaRigoTipo1, 
                    causale.DescrizioneAggiuntivaRigoDescr2, causale.DescrizioneAggiuntivaRigoTipo2);

                primanotaaggiunta.ImportoDare = dare;
                primanotaaggiunta.ImportoAvere = avere;
                primanotaaggiunta.SegnoCausale = segno;
                primanotaaggiunta.swAnnullabile = swannullabile;
                primanotaaggiunta.IdCentrocosto = idcentrocosto;
                primanotaaggiunta.IdAppaltoCommessa = idappaltocommessa;
                primanotaaggiunta.IdCantiere = idcantiere;
                primanotaaggiunta.TipoRigoMovmag = tiporigo;
            
                PNCorrente.ListaConti.Add(primanotaaggiunta);
            }
            else //registrazione gia' esistente: va sommata
            {
                // Amounts of a matching row are combined with the new ones through AggiungiValore
                // instead of adding a second row.
                PNCaggiorna.ImportoDare = FunzioniNumeriche.AggiungiValore(PNCaggiorna.ImportoDare, dare);
                PNCaggiorna.ImportoAvere = FunzioniNumeriche.AggiungiValore(PNCaggiorna.ImportoAvere, avere);
              
            }
        }
        /// <summary>
        /// cancella insoluto di effetto
        /// </summary>
        /// <param name="ideffetto"></param>
        internal void CancellaInsolutoEffetto(int ideffetto)
        {
            // Reverses InsolutoEffetto for the effect ideffetto, which must be present in
            // ListaEffetti.
            EffettoCorrente = ListaEffetti.First(x => x.Id == ideffetto);
            if (MessageBox.Show("Confermi la cancellazione dell' insoluto dell'effetto n." + EffettoCorrente.NumeroEffetto + " ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) ==
               MessageBoxResult.No)
                return;
            int numeffetto = 0;
            int numprima = 0;
            Libreria.PartiteAperte.Partitescadenze scanew = new Libreria.PartiteAperte.Partitescadenze();
            Libreria.PartiteAperte.Partitescadenze scaold = new Libreria.PartiteAperte.Partitescadenze();
            // Every due-date record must be flagged unpaid, since IdNuovaScadenzaInsoluto.Value
            // throws when the link is null.
            foreach (Scadenze rigo in EffettoCorrente.ListaScadenze)
            {
                scaold = Libreria.PartiteAperte.GetScadenza(rigo.IdScadenza);

                scanew = Libreria.PartiteAperte.GetScadenza(scaold.IdNuovaScadenzaInsoluto.Value);
                // Any linked entry id is kept for deletion once the loop ends.
                if (!FunzioniNumeriche.IsNullOrZero(scanew.IdPrimaNotaInsoluto))
                    numprima = scanew.IdPrimaNotaInsoluto.Value;
                // Each copy points to the single effect made by InsolutoEffetto, so the last value
                // read identifies it.
                numeffetto = scanew.IdEffetto.Value;
                // The copy is deleted, then the original is unflagged and unlinked and saved
                // again.
                Libreria.PartiteAperte.CancellaScadenza(scanew);
                scaold.swInsoluta = false;
                scaold.IdNuovaScadenzaInsoluto = null;
                Libreria.PartiteAperte.AggiornaScadenza(scaold);



            }
            // The copied effect is deleted after its due-date records; if the effect has no
            // records, numeffetto is still 0 here.
            LibreriaMagazzino.Effetti.CancellaEffetto(numeffetto);
            // The accounting entry is deleted only when some copied record carried its id.
            if (numprima != 0)
             LibreriaContabilita.MovimentiContabili.CancellaPN(numprima, false, 0, 0, null);
            LeggiEffetti();
            MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

            #endregion

        #region INotifyPropertyChanged Members
        /// <summary>
        /// ogni volta che si notifica la proprietà è assegnato poi al Binding
        /// </summary>
        /// <param name="propertyName">nome della proprietà che notifica</param>
        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscriber the event is null and nothing is raised.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public event PropertyChangedEventHandler PropertyChanged;
        #endregion
    }
}
