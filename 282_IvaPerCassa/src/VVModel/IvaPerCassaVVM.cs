/*
 * Provides the view model for registering cash-basis VAT on open customer or supplier items. The
 * constructor loads the current company, its activities, the customers and suppliers, and the
 * posting reasons whose VAT section uses cash-basis VAT. It also sets a default date range.
 * LeggiPartite reads open items in that range for the chosen activity and subject type and fills
 * ListaDocumenti. Registra then writes one new journal entry for each listed document through
 * RegistraCommand. Both methods share DataOdierna, the date range, AttivitaCorrente, TipoSoggetto
 * and IdCausaleContabile, so LeggiPartite must run before Registra has anything to post.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Reflection.Metadata.Ecma335;
using System.Windows;
using System.Windows.Controls;

namespace IvaPerCassa.VVModel
{
    public class IvaPerCassaVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Runs Registra and is enabled only when AbilitaRegistraCommand returns true.
        /// </summary>
        public Controlli.Command.DelegateCommand RegistraCommand { get; private set; }

        /// <summary>
        /// Created and first filled by Page1; this class never assigns it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public event PropertyChangedEventHandler PropertyChanged;


        #region Properties VVM

        private DataAccess.IvaPerCassaProvider provider { get; }

        private GestioneAnagrafica.Model.Aziende _aziendaCorrente;
        private Model.Aziendeattivita _attivitacorrente;
        private ObservableCollection<Model.Aziendeattivita> _listaattivita;
        private DateTime _dalladata;
        private DateTime _alladata;
        private DateTime _dataodierna;
        private String _tiposoggetto;
        private Int32 _idcausalecontabile;
        private ObservableCollection<Model.Documenti> _listadocumenti;
        private ObservableCollection<LibreriaContabilita.Model.Causalicontabili> _listacausali;

        /// <summary>
        /// Its setter raises no change notification. Its StrutturaBilancio is used to read posting
        /// models, and its Codice is used for the numbering calls in Registra.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get { return _aziendaCorrente; }
            set
            {
                _aziendaCorrente = value;
            }
        }

        public Model.Aziendeattivita AttivitaCorrente
        {
            get
            {
                return _attivitacorrente;
            }
            set
            {
                _attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public ObservableCollection<Model.Aziendeattivita> ListaAttivita
        {
            get
            {
                return _listaattivita;
            }
            set
            {
                _listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public DateTime DallaData
        {
            get
            {
                return _dalladata;
            }
            set
            {
                _dalladata = value;
                OnPropertyChanged("DallaData");
            }
        }

        public DateTime AllaData
        {
            get
            {
                return _alladata;
            }
            set
            {
                _alladata = value;
                OnPropertyChanged("AllaData");
            }
        }

        public DateTime DataOdierna
        {
            get
            {
                return _dataodierna;
            }
            set
            {
                _dataodierna = value;
                OnPropertyChanged("DataOdierna");
            }
        }

        public String TipoSoggetto
        {
            get
            {
                return _tiposoggetto;
            }
            set
            {
                _tiposoggetto = value;
                OnPropertyChanged("TipoSoggetto");
            }
        }

        public Int32 IdCausaleContabile
        {
            get
            {
                return _idcausalecontabile;
            }
            set
            {
                _idcausalecontabile = value;
                OnPropertyChanged("IdCausaleContabile");
            }
        }

        public ObservableCollection<Model.Documenti> ListaDocumenti
        {
            get
            {
                return _listadocumenti;
            }
            set
            {
                _listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }

        /// <summary>
        /// LeggiPartite uses this list to look up the name for each item's IdClifor. It is assigned
        /// only in the constructor.
        /// </summary>
        public ObservableCollection<Model.ClientiFornitori> ListaClientiFornitori { get; set; }

        /// <summary>
        /// Offers the codes "C" (Clienti) and "F" (Fornitori); the chosen code is held in
        /// TipoSoggetto.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }

        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausali
        {
            get
            {
                return _listacausali;
            }
            set
            {
                _listacausali = value;
                OnPropertyChanged("ListaCausali");
            }
        }

        #endregion

        #region Constructor

        public IvaPerCassaVVM( IvaPerCassa.DataAccess.IvaPerCassaProvider provider)
        {

            this.provider = provider;
            // The company is read once, here; everything later works on this copy.
            this.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);

            ListaTipoSoggetto = new ObservableCollection<Tabelle>();
            ListaTipoSoggetto.Add(new Tabelle() { Codice = "C", Descrizione ="Clienti" });
            ListaTipoSoggetto.Add(new Tabelle() { Codice = "F", Descrizione = "Fornitori" });

            // CaricaAttivita must return at least one activity, because AttivitaCorrente is later
            // set with First, which throws on an empty collection.
            this.ListaAttivita = this.provider.CaricaAttivita();
            this.ListaClientiFornitori = this.provider.GetClientiFornitori();

            ObservableCollection<LibreriaContabilita.Model.Causalicontabili> LCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            this.ListaCausali = new ObservableCollection<LibreriaContabilita.Model.Causalicontabili>();
            Boolean swAdd;
            LibreriaContabilita.Model.Modellicontabili modello;
            LibreriaContabilita.Model.Sezionaliiva sezionale;
            // A posting reason is kept only if bridator model uses the purchase or sales VAT register
            // ("A" or "V"), it has a nonzero VAT section flagged for cash-basis VAT, bridator item
            // handling is empty or "N", and bridator registration is not marked unmodifiable.
            foreach (LibreriaContabilita.Model.Causalicontabili causale in LCausali)
            {
                swAdd = true;
                // Each reason's posting model is read separately, so this loop makes one model
                // lookup per reason, plus one VAT-section lookup for the reasons that pass the
                // register test.
                modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);

                if (modello.RegistroIVA != "A" && modello.RegistroIVA != "V")
                    swAdd = false;
                else  
                {
                    // IsNullOrZero covers both a missing section and a section of 0, and either
                    // one drops the reason.
                    if (!FunzioniNumeriche.IsNullOrZero(causale.SezionaleIVA))
                    {
                        sezionale = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(modello.RegistroIVA, causale.SezionaleIVA.Value);
                        if (sezionale.swIvaPerCassa == null || sezionale.swIvaPerCassa == false)
                            swAdd = false;

                    } else swAdd = false;
                            
                }
                if (!String.IsNullOrEmpty(causale.GestionePartite) && causale.GestionePartite != "N")
                    swAdd = false;

                if (causale.swRegistrazioneNonModificabile == true) 
                    swAdd = false;

                if (swAdd)
                    this.ListaCausali.Add(causale);

            }

            // Selects the first loaded activity as the default.
            AttivitaCorrente = _listaattivita.First();
            this.TipoSoggetto = "C";

            DataOdierna = DateTime.Now;

            // In January the range covers December of the previous year. In any other month it
            // covers the previous month one year back. For example, a day in March of year Y gives
            // 1 February through the last day of February of Y−1.
            if (DataOdierna.Month == 1)
            {
                DallaData = new DateTime(DataOdierna.Year - 1, 12, 1);
                AllaData = new DateTime(DallaData.Year, 12, 31);
            }
            else
            {
                DallaData = new DateTime(DataOdierna.Year - 1, DataOdierna.Month - 1, 1);
                // The month end is found as the first day of the next month minus one day.
                // DallaData.Month is at most 11 on this branch, so Month + 1 stays valid.
                AllaData = new DateTime(DallaData.Year, DallaData.Month + 1, 1).AddDays(-1);
            }
            // 0 means no posting reason is chosen, which keeps RegistraCommand disabled.
            IdCausaleContabile = 0;


            this.RegistraCommand = new Controlli.Command.DelegateCommand(o => this.Registra(), o => this.AbilitaRegistraCommand());

        }

        #endregion

        #region Methodos

        /// <summary>
        /// Rebuilds ListaDocumenti from the open items of the current activity and subject type. It
        /// keeps items with a nonzero balance, dated within DallaData–AllaData and after a fixed
        /// cut-off date, and more than 365 days older than DataOdierna. It also keeps only items
        /// that GetPNIvaCassa reports as having no cash-VAT entry yet.
        /// </summary>
        public void LeggiPartite()
        {

            // A new collection is assigned, rather than the old one cleared, so the setter raises
            // ListaDocumenti for the bindings.
            this.ListaDocumenti = new ObservableCollection<Model.Documenti>();
            Model.Documenti doc = new Model.Documenti();

            ObservableCollection<Libreria.PartiteAperte.Partite> LPartite =  PartiteAperte.LeggiPartite(0, AttivitaCorrente.Id, TipoSoggetto);

            // The three filters apply in order. Days counts whole days, so a document exactly 365
            // days old is still excluded.
            LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => x.DaSaldare != 0 && x.DataDocumento > new DateTime(2013,1,1)));
            LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => x.DataDocumento >= DallaData &&  x.DataDocumento <= AllaData));
            LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => (DataOdierna.Subtract(x.DataDocumento).Days) > 365));

            bool swInsoluti = false;
            foreach (Libreria.PartiteAperte.Partite partita in LPartite)
            {
                // Some items have installments linked to an unpaid-return entry
                // (IdPrimaNotaInsoluto). Those installments are removed, and CalcoloTotaliScadenze
                // recomputes the totals, which can change DaSaldare.
                if (partita.ListaScadenze.Count(x => x.IdPrimaNotaInsoluto != null) != 0)
                {

                    swInsoluti = true;

                    partita.ListaScadenze = new ObservableCollection<PartiteAperte.Partitescadenze>(partita.ListaScadenze.Where(x => x.IdPrimaNotaInsoluto == null));
                    PartiteAperte.CalcoloTotaliScadenze(partita);

                }
            }
            // The filters are run again only when totals were recalculated, so items whose
            // remaining balance dropped to zero are removed. The date conditions give the same
            // result as before.
            if (swInsoluti)
            {
                LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => x.DaSaldare != 0 && x.DataDocumento > new DateTime(2013, 1, 1)));
                LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => x.DataDocumento >= DallaData && x.DataDocumento <= AllaData));
                LPartite = new ObservableCollection<PartiteAperte.Partite>(LPartite.Where(x => (DataOdierna.Subtract(x.DataDocumento).Days) > 365));
            }

            foreach(Libreria.PartiteAperte.Partite item in LPartite)
            {
                // The check date is the document's month and day in the current year, the same
                // date Registra later uses as the registration date.
                bool pnCassa = LibreriaContabilita.MovimentiContabili.GetPNIvaCassa(AttivitaCorrente.Id, TipoSoggetto, item.IdClifor, new DateTime(DataOdierna.Year, item.DataDocumento.Month, item.DataDocumento.Day), item.DataDocumento, item.NumeroDocumento);
                if(!pnCassa)
                {
                    doc = new Model.Documenti();
                    doc.Id = item.Id;
                    doc.IdClifor = item.IdClifor;
                    // Every remaining item's IdClifor must exist in ListaClientiFornitori,
                    // otherwise First throws.
                    doc.RagionprineVane = ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;
                    doc.DataDocumento = item.DataDocumento;
                    doc.NumeroDocumento = item.NumeroDocumento;
                    // Importo, Srenrilor and DaSaldare become the document total, the Srenrilor
                    // amount and the open balance. Registra later posts the open balance, Saldo.
                    doc.TotaleDocumento = item.Importo;
                    doc.ImportoSrenrilor = item.Srenrilor;
                    doc.Saldo = item.DaSaldare;
                    ListaDocumenti.Add(doc);
                }
            }

            // Sorts by document date, then by number, again as a new collection so the change
            // notification fires.
            this.ListaDocumenti = new ObservableCollection<Model.Documenti>(this.ListaDocumenti.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
            
       }

        /// <summary>
        /// Enabled only when at least one document is listed and a posting reason is selected
        /// (IdCausaleContabile not 0).
        /// </summary>
        private Boolean AbilitaRegistraCommand()
        {
            bool abilitato = true;

            if (this.ListaDocumenti == null || this.ListaDocumenti.Count() == 0)
                abilitato = false;

            if(IdCausaleContabile == 0) 
                abilitato = false;

            return abilitato;
        }


        /// <summary>
        /// Posts one journal entry for each listed document whose open item has an original entry
        /// (IdPrimaNota). The header, VAT lines and two VAT account lines are copied from or split
        /// against that original entry. Documents without an original entry are skipped silently.
        /// </summary>
        public void Registra()
        {
            // The percentage base: each VAT line's share is expressed out of 100.
            Int32 arrcont = 100;


            // The reason must be one of the filtered ListaCausali. That filter also guarantees a
            // nonzero SezionaleIVA, so the .Value calls below have a value.
            LibreriaContabilita.Model.Causalicontabili causale = this.ListaCausali.First(x => x.Id == IdCausaleContabile);
            LibreriaContabilita.Model.Modellicontabili modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            LibreriaContabilita.Model.Sezionaliiva sezionale = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(modello.RegistroIVA, causale.SezionaleIVA.Value);

            LibreriaContabilita.Model.Primanota pn;
            LibreriaContabilita.Model.Primanotaconti pnConto;
            LibreriaContabilita.Model.Primanotaiva pnIva;

            decimal residuo, importoIva;
            decimal? sommaImp = 0;
            decimal? sommaTotImp = 0;

            foreach (Model.Documenti item in this.ListaDocumenti)
            {
                Libreria.PartiteAperte.Partite partita = Libreria.PartiteAperte.GetPartita(item.Id, null);
                if(!FunzioniNumeriche.IsNullOrZero(partita.IdPrimaNota))
                {
                    LibreriaContabilita.Model.Primanota pnCassa = LibreriaContabilita.MovimentiContabili.GetPN(partita.IdPrimaNota.Value);
                    // The "C" certification of the original entry supplies RitenutaAcconto, which
                    // is added to the total below.
                    LibreriaContabilita.Model.Certificazioni cx = LibreriaContabilita.MovimentiContabili.GetCertificazione(pnCassa.Id, "C");

                    // The header copies the company, activity, description, counterpart and cost
                    // references from the original entry. It is dated in the current year on the
                    // document's month and day.
                    pn = new LibreriaContabilita.Model.Primanota();
                    pn.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Primanotaconti>();
                    pn.ListaIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();
                    pn.IdAzienda = pnCassa.IdAzienda;
                    pn.IdAttivita = pnCassa.IdAttivita;
                    pn.Esercizio = this.DataOdierna.Year;
                    pn.DataRegistrazione = new DateTime(pn.Esercizio, partita.DataDocumento.Month, partita.DataDocumento.Day); ;
                    pn.DataRegistroIva = pn.DataRegistrazione;
                    pn.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, pn.Esercizio, 0, "", true);
                    pn.IdCausaleContabile = causale.Id;
                    pn.DescrizioneRegistrazione = pnCassa.DescrizioneRegistrazione;
                    pn.DataDocumento = partita.DataDocumento;
                    pn.NumeroDocumento = partita.NumeroDocumento;
                    pn.TipoContropartita = pnCassa.TipoContropartita;
                    pn.Contropartita = pnCassa.Contropartita;

                    string TipoNumerazione = String.Empty;
                    // Selects the VAT protocol sequence that matches the model's register.
                    switch (modello.RegistroIVA)
                    {
                        case "A": TipoNumerazione = "PROTA"; break;
                        case "V": TipoNumerazione = "PROTV"; break;
                        case "C": TipoNumerazione = "PROTC"; break;

                    }

                    pn.ProtocolloIva = Libreria.Varie.GetNumerazione(TipoNumerazione, (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, pn.Esercizio, causale.SezionaleIVA.Value, "", true);

                    // A separate EU protocol is drawn from the "PROTV" sequence only when the
                    // reason has an EU section and the VAT section is not flagged
                    // swNumerazioneProtocollo.
                    if (!FunzioniNumeriche.IsNullOrZero(causale.SezionaleIVACEE) && sezionale.swNumerazioneProtocollo != true)
                        pn.ProtocolloCEEIva = Libreria.Varie.GetNumerazione("PROTV", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, pn.Esercizio, causale.SezionaleIVACEE.Value, "", true);

                    pn.DataCompetenza = pn.DataRegistrazione;
                    // The total registered is the open balance plus the withholding from the
                    // certification. For example, a balance of 1000 and a withholding of 200 give
                    // 1200.
                    pn.TotaleRegistrazione = item.Saldo + cx.RitenutaAcconto;
                    pn.IdCentrocosto = pnCassa.IdCentrocosto;
                    pn.IdAppaltoCommessa = pnCassa.IdAppaltoCommessa;
                    pn.IdCantiere = pnCassa.IdCantiere;

                    //scrive testata pn
                    LibreriaContabilita.MovimentiContabili.AggiornaPN(pn);



                    // residuo tracks how much of 100 percent is still unassigned across the
                    // original VAT lines.
                    residuo = 100M;
                    importoIva = 0;
                    sommaImp = 0;
                    sommaTotImp = 0;


                    // sommaTotImp is the sum of taxable plus tax over all original VAT lines, the
                    // base for each line's share.
                    foreach (LibreriaContabilita.Model.Primanotaiva pIva in pnCassa.ListaIva)
                    {
                        sommaTotImp = FunzioniNumeriche.AggiungiValore(sommaTotImp, pIva.Imponibile);
                        sommaTotImp = FunzioniNumeriche.AggiungiValore(sommaTotImp, pIva.Imposta);
                    }


                    foreach (LibreriaContabilita.Model.Primanotaiva pIvaCassa in pnCassa.ListaIva)
                    {
                        pnIva = new LibreriaContabilita.Model.Primanotaiva();

                        pnIva.IdPrimaNota = pn.Id;
                        pnIva.CodiceIva = pIvaCassa.CodiceIva;
                        pnIva.IndetraibilitaIva = pIvaCassa.IndetraibilitaIva;
                        pnIva.IndetraibilitaCosti = pIvaCassa.IndetraibilitaCosti;

                        sommaImp = 0;
                        sommaImp = FunzioniNumeriche.AggiungiValore(sommaImp, pIvaCassa.Imponibile);
                        sommaImp = FunzioniNumeriche.AggiungiValore(sommaImp, pIvaCassa.Imposta);
                        // Each line's share is (taxable + tax) × 100 / sommaTotImp, rounded to 2
                        // decimals. If rounding pushes the running total past 100, the share is
                        // cut by the excess. For example, rounded shares of 60.01 and 40.00 leave
                        // residuo at −0.01, so the second share becomes 39.99.
                        Decimal perc = FunzioniNumeriche.Arrotonda(((sommaImp * arrcont) / sommaTotImp).Value, 2);
                        residuo = FunzioniNumeriche.Arrotonda(residuo - perc, 2);
                        if (residuo < 0)
                            perc = perc + residuo;

                        // The slice of the new total for this line. For example, a total of 1200
                        // with a share of 25 gives 300.
                        Decimal impsplit = FunzioniNumeriche.Arrotonda(((pn.TotaleRegistrazione * perc) / arrcont).Value, 2);
                        // If the open balance equals the full original amount, the original
                        // taxable and tax are copied unchanged. Otherwise the tax is computed from
                        // the slice with the line's VAT code, and the taxable is the rest of the
                        // slice.
                        if(item.Saldo ==  sommaTotImp)
                        {
                            pnIva.Imposta = pIvaCassa.Imposta;
                            pnIva.Imponibile = pIvaCassa.Imponibile;
                        }
                        else
                        {
                            
                            pnIva.Imposta = Libreria.Varie.CalcoloImposta(impsplit, pnIva.CodiceIva, true);
                            pnIva.Imponibile = impsplit - pnIva.Imposta;
                        }


                        pn.ListaIva.Add(pnIva);
                        LibreriaContabilita.MovimentiContabili.AggiornoIva(pnIva);
                        // importoIva accumulates the original lines' tax, not the recomputed tax.
                        // This sum is what the account lines post.
                        importoIva = FunzioniNumeriche.AggiungiValore(importoIva,pIvaCassa.Imposta).Value;
                    }

                    int rigo = 0;


                    // Account lines are written only when there is VAT and the model has row 1 of
                    // both types "IS" and "IV" with a nonzero IdScheda. In every other case the
                    // entry keeps only its header and VAT lines.
                    if(importoIva != 0)
                    {

                        LibreriaContabilita.Model.Modellicontabiliconti maschConto = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "IS" && x.Rigo == 1);
                        LibreriaContabilita.Model.Modellicontabiliconti maschIva = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV" && x.Rigo == 1);

                        if (maschConto != null && maschIva != null)
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(maschConto.IdScheda) && !FunzioniNumeriche.IsNullOrZero(maschIva.IdScheda))
                            {
                                rigo++;

                                pnConto = new LibreriaContabilita.Model.Primanotaconti();
                                pnConto.IdPrimaNota = pn.Id;
                                pnConto.Rigo = rigo;
                                pnConto.TipoConto = maschConto.TipoConto;
                                pnConto.IdScheda = maschConto.IdScheda.Value;
                                // Segno "D" posts on the debit side (Dare); any other value posts
                                // on the credit side (Avere). The second line follows the same
                                // rule with its own sign.
                                if (maschConto.Segno == "D")
                                    pnConto.ImportoDare = importoIva;
                                else
                                    pnConto.ImportoAvere = importoIva;
                                pnConto.SegnoCausale = maschConto.Segno;
                                pn.ListaConti.Add(pnConto);
                                LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(pnConto);

                                rigo++;

                                pnConto = new LibreriaContabilita.Model.Primanotaconti();
                                pnConto.IdPrimaNota = pn.Id;
                                pnConto.Rigo = rigo;
                                pnConto.TipoConto = maschIva.TipoConto;
                                pnConto.IdScheda = maschIva.IdScheda.Value;
                                if (maschIva.Segno == "D")
                                    pnConto.ImportoDare = importoIva;
                                else
                                    pnConto.ImportoAvere = importoIva;
                                pnConto.SegnoCausale = maschIva.Segno;
                                pn.ListaConti.Add(pnConto);
                                LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(pnConto);
                            }
                        }
                    }
                    

                }

            }


            // Shown once after the loop, whether documents were posted or skipped.
            MessageBox.Show("Registrazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        /// <summary>
        /// Copies nothing and checks for subscribers directly before raising; the setters pass
        /// their own property name.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion
    }
}
