/*
 * View model for the empties report. The constructor loads the company, stock settings, deposits
 * and clifor list through the provider and the archives, and the view binds the filters and
 * VisualizzaCommand to it. LeggiVuoti fills ListaVuoti from Giacenze using the filters, and Stampa
 * turns that list into a report with company and clifor header parameters. Esistenza reloads the
 * list without clifor and deposit filters and merges quantities read from a '$'-separated text
 * file. It then writes one return movement per client for the rows whose expected quantity exceeds
 * the file quantity. DGMagazzino is passed to every stock call.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Controls;
using SituazioneVuoti.Model;
using SituazioneVuoti.DataAccess;

using System.Windows;
using Controlli.Command;

namespace SituazioneVuoti.VVModel
{
    public class SituazioneVuotiVVM: INotifyPropertyChanged
    {
        public DelegateCommand VisualizzaCommand { get; private set; }
        /// <summary>
        /// Navigation stack of user controls. Page1 creates it and pushes the first control, and
        /// EsciPageGestione hands it to InfoPage.EsciPage.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        /// <summary>
        /// Kept from the constructor, where it loads ListaDepositi and ListaClientiFornitori.
        /// </summary>
        private SituazioneVuotiProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        private Model.ClientiFornitori cliforcorrente;
        private ObservableCollection<EsistenzaVuoti> listavuoti;
        private int? iddepositofiltro;
        private int? idcliforfiltro;
        private string tiporichiesta;

        public Model.ClientiFornitori CliforCorrente
        {
            get { return cliforcorrente; }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }
        /// <summary>
        /// ListaDepositi and ListaClientiFornitori are plain auto-properties without change
        /// notification, filled once in the constructor. Esistenza and Stampa resolve codes and ids
        /// against them.
        /// </summary>
        public ObservableCollection<Model.Deposito> ListaDepositi { get; set; }
        public ObservableCollection<Model.ClientiFornitori> ListaClientiFornitori { get; set; }

        /// <summary>
        /// Setting this property replaces the whole collection and raises ListaVuoti. Both
        /// LeggiVuoti and Esistenza assign it this way.
        /// </summary>
        public ObservableCollection<EsistenzaVuoti> ListaVuoti
        {
            get { return listavuoti; }
            set { listavuoti = value; OnPropertyChanged("ListaVuoti"); }
        }

        public ObservableCollection<Tabelle> ListaTipoRichiesta { get; set; }
        /// <summary>
        /// Stock settings, loaded once and passed to every Giacenze and MovimentiMagazzino call.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }

        public int? IdDepositoFiltro
        {
            get { return iddepositofiltro; }
            set { iddepositofiltro = value; OnPropertyChanged("IdDepositoFiltro"); }
        }
        /// <summary>
        /// Null until the user picks a clifor. AbilitaVisualizzaCommand tests this value.
        /// </summary>
        public int? IdCliforFiltro
        {
            get { return idcliforfiltro; }
            set { idcliforfiltro = value; OnPropertyChanged("IdCliforFiltro"); }
        }
        /// <summary>
        /// Code "C" or "F", matching ListaTipoRichiesta. It is passed as the first argument to
        /// Giacenze.LeggiVuoti in both reads.
        /// </summary>
        public string TipoRichiesta
        {
            get { return tiporichiesta; }
            set { tiporichiesta = value; OnPropertyChanged("TipoRichiesta"); }
        }


        public SituazioneVuotiVVM(SituazioneVuotiProvider provider)
        {
            // ci salviamo il provider
            this.provider = provider;
            // Company record whose name Stampa puts in the report header.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            // Fixed choices for the request type: C and F, with C selected as the default further
            // down.
            ListaTipoRichiesta = new ObservableCollection<Tabelle>();
            ListaTipoRichiesta.Add(new Tabelle() { Codice="C", Descrizione = "Cliente" });
            ListaTipoRichiesta.Add(new Tabelle() { Codice = "F", Descrizione = "Fornitore" });

            ListaDepositi = provider.GetDepositi();
            ListaClientiFornitori = provider.GetClientiFornitori();
            IdDepositoFiltro = null;



            TipoRichiesta = "C";
            // valori di default nel filtro
            IdCliforFiltro = null;


            //commmand
            VisualizzaCommand = new DelegateCommand(o => LeggiVuoti(), o => AbilitaVisualizzaCommand());

        }
        /// <summary>
        /// CanExecute for VisualizzaCommand. It is false whenever IdCliforFiltro.IsNullOrZero()
        /// holds, so a read is offered only once a clifor is chosen; a deposit is not required.
        /// </summary>
        private bool AbilitaVisualizzaCommand()
        {
            bool risposta = true;
            if (IdCliforFiltro.IsNullOrZero()) risposta = false;
            return risposta;
        }



        /// <summary>
        /// Queries Giacenze with the request type, clifor and deposit filters and leaves the other
        /// criteria null. The result replaces ListaVuoti, which notifies the bound grid.
        /// </summary>
        public void LeggiVuoti()
        {
            ListaVuoti = Giacenze.LeggiVuoti(TipoRichiesta, IdCliforFiltro, null, IdDepositoFiltro, null, null, null, DGMagazzino);

        }

        internal void Stampa()
        {
            // With no rows, returns without opening a report.
            if (ListaVuoti == null || ListaVuoti.Count() == 0)
                return;
            Aziende aziendacorrente = AziendaCorrente;
            // Address, locality and VAT number come from the anagrafica linked to the company;
            // only the name is taken from Aziende itself.
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(aziendacorrente.IdAnagrafica);
            // Parameters are matched by Nome in the report, so these strings must stay in step
            // with SituazioneVuoti.rdlc.
            List<ParametriReport> listaParam = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = aziendacorrente.RagionprineVane;
            listaParam.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "IndirizzoAzienda";
            par1.Valore = anagrafica.Indirizzo;
            listaParam.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "LocalitaAzienda";
            par2.Valore = anagrafica.Localita;
            listaParam.Add(par2);
            ParametriReport par3 = new ParametriReport();
            par3.Nome = "PartitaIvaAzienda";
            par3.Valore = "Partita IVA " + anagrafica.PartitaIva;
            listaParam.Add(par3);

            string ragionprinevane = string.Empty;
            string indirizzo = string.Empty;
            string localita = string.Empty;
            string datifiscali = string.Empty;

            // First throws if IdCliforFiltro has no matching entry, so printing depends on a
            // clifor being selected.
            AnagraficaStampe anagraficaclifor = GestioneAnagrafica.Varie.GetAnagrafica(ListaClientiFornitori.First(x => x.Id == IdCliforFiltro).IdAnagrafica);
            ragionprinevane = anagraficaclifor.RagionprineVane;
            indirizzo = anagraficaclifor.Indirizzo;
            localita = anagraficaclifor.Localita;
            // datifiscali stays empty when both the VAT number and the fiscal code are empty.
            // Otherwise it holds the VAT part, the fiscal-code part, or both appended in that
            // order.
            if (!string.IsNullOrEmpty(anagraficaclifor.PartitaIva) || !string.IsNullOrEmpty(anagraficaclifor.CodiceFiscale))
            {
                if (!string.IsNullOrEmpty(anagraficaclifor.PartitaIva))
                    datifiscali = "P.IVA " + anagraficaclifor.PartitaIva;
                if (!string.IsNullOrEmpty(anagraficaclifor.CodiceFiscale))
                    datifiscali = datifiscali + "Cod. fiscale " + anagraficaclifor.CodiceFiscale;
            }
            ParametriReport par5 = new ParametriReport();
            par5.Nome = "RagionprinevaneClifor";
            par5.Valore = ragionprinevane;
            listaParam.Add(par5);
            ParametriReport par6 = new ParametriReport();
            par6.Nome = "IndirizzoClifor";
            par6.Valore = indirizzo;
            listaParam.Add(par6);
            ParametriReport par7 = new ParametriReport();
            par7.Nome = "LocalitaClifor";
            par7.Valore = localita;
            listaParam.Add(par7);
            ParametriReport par8 = new ParametriReport();
            par8.Nome = "PartitaIvaClifor";
            par8.Valore = datifiscali;
            listaParam.Add(par8);

            // Each EsistenzaVuoti row is copied into a new ListaVuoti instance with
            // GestioneDB.CopiaProprieta. The report therefore receives its own row type built from
            // the displayed items.
            var nuovaLista = new ObservableCollection<ListaVuoti>();
            foreach (EsistenzaVuoti item in ListaVuoti)
            {
                ListaVuoti dettaglio = new ListaVuoti();
                GestioneDB.CopiaProprieta(item, dettaglio);
                nuovaLista.Add(dettaglio);
            }

            // The report name, data rows, rdlc file and parameters go to ElsatixRepo, and Show
            // displays it.
            ElsatixRepo RepResult = new ElsatixRepo("SituazioneVuoti", nuovaLista, "SituazioneVuoti.rdlc", listaParam);
            RepResult.Show();

        }


        /// <summary>
        /// Routine behind the debug-only button. It reconciles the expected returns with the
        /// quantities from a text file and then creates return movements.
        /// </summary>
        internal void Esistenza()
        {
            string deposito;
            string clifor;
            string articolo;
            int iddeposito;
            int idclifor;
            int idarticolo;

            // Reloads every row for the current request type with clifor and deposit left null,
            // replacing whatever the on-screen filters had shown.
            ListaVuoti = Giacenze.LeggiVuoti(TipoRichiesta, null, null, null, null, null, null, DGMagazzino);
            // Article archive used to turn the article codes in the file into ids.
            var stam = ArchiviProvider.GetArticoli();

            // Each line is split on '$'. Fields 1, 2, 4 and 9 hold the deposit code, clifor code,
            // article code and quantity, so a line with fewer than ten fields throws.
            StreamReader objRead = new StreamReader("i:\\VUOTI.txt");
            string stringa;
            int cnt = 0;
            while ((stringa = objRead.ReadLine()) != null)
            {
                cnt++;
                string[] campi = stringa.Split('$');
                deposito = campi[1];
                clifor = campi[2];
                articolo = campi[4];
                string giacmdi = campi[9];
                // Lines with an empty deposit or article, or with clifor equal to "######", are
                // skipped.
                if (!string.IsNullOrEmpty(deposito) && clifor != "######" && !string.IsNullOrEmpty(articolo))
                {
                    // The deposit and clifor lookups use First and throw on an unknown code. The
                    // clifor field must also parse as an integer.
                    iddeposito = ListaDepositi.First(x => x.Codice == deposito).Id;
                    idclifor = ListaClientiFornitori.First(x => x.Codice == Convert.ToInt32(clifor)).Id;
                    // Unknown article codes are skipped without error.
                    if (stam.FirstOrDefault(x => x.Codice == articolo) != null)
                    {
                        idarticolo = stam.FirstOrDefault(x => x.Codice == articolo).Id;

                        // Only rows already in ListaVuoti are updated, so a file line with no
                        // matching deposit, client and article adds nothing. swMdi marks the row
                        // as found, and an empty quantity field becomes 0.
                        var esistenza = ListaVuoti.FirstOrDefault(x => x.IdDeposito == iddeposito && x.idCliente == idclifor && x.IdArticolo == idarticolo);
                        if (esistenza != null)
                        {
                            esistenza.swMdi = true;
                            if (!string.IsNullOrEmpty(giacmdi))
                                esistenza.EsistenzaMdi = Convert.ToDecimal(giacmdi);
                            else
                                esistenza.EsistenzaMdi = 0;
                        }
                    }
                }
            }


            // Second phase. The rows are walked in client order, so consecutive rows with the same
            // idCliente share one movement; idclienteprec 0 means no movement is open yet.
            cnt = 0;
            int idclienteprec = 0;
            int rigo = 0;
            bool entrata = true;
            bool magazzino = true;

            Movimentimagazzino movimentomagazzino = new Movimentimagazzino();
            // The document type is the first one with swResoVuoti set; First throws if none
            // exists.
            Documentimagazzino docmagazzino = ArchiviProvider.GetDocumentiMagazzino().First(x => x.swResoVuoti == true);



            // inizio update
            // ----------------------------------------------------
            foreach (var r in ListaVuoti.OrderBy(x => x.idCliente))
            {

                // Null or zero quantities are normalised to 0 so the comparison below works on
                // numbers. For example, QuantitaDaRendere 10 with EsistenzaMdi null gives a line
                // for 10.
                if (r.QuantitaDaRendere.IsNullOrZero())
                    r.QuantitaDaRendere = 0;
                if (r.EsistenzaMdi.IsNullOrZero())
                    r.EsistenzaMdi = 0;

                // Only rows where more is owed than the file shows produce a line.
                if (r.QuantitaDaRendere > r.EsistenzaMdi)
                {
                    // On a new client, the previous client's movement is totalled and saved with
                    // AggiornaMovimento(false). A fresh header is then started and rigo restarts
                    // at 0.
                    if (idclienteprec != r.idCliente)
                    {
                        rigo = 0;
                        if (idclienteprec != 0)
                        {
                            MovimentiMagazzino.CalcoloTotaleDocumento(docmagazzino, movimentomagazzino, false, DGMagazzino);
                            MovimentiMagazzino.CalcoloTotaliDocumento(movimentomagazzino);
                            MovimentiMagazzino.AggiornaMovimento(movimentomagazzino, false);

                        }
                        // The new header goes to AggiornaMovimento with true before any article
                        // line is built. The lines read movimentomagazzino.Id only after that
                        // call.
                        movimentomagazzino = new Movimentimagazzino();
                        movimentomagazzino.IdAzienda = (short)InfoGlobali.IdAziendaCorrente;
                        movimentomagazzino.Sezionale = 1;
                        movimentomagazzino.IdDocumentiMagazzino = docmagazzino.Id;
                        movimentomagazzino.DataDocumento = new DateTime(2017, 12, 31);
                        movimentomagazzino.DataConsegnaMerce = new DateTime(2017, 12, 31);
                        movimentomagazzino.IdClifor = r.idCliente;
                        // An alternative numerator on the document type takes precedence over bridator
                        // own id.
                        if (docmagazzino.NumeratoreAlternativo != null)
                            movimentomagazzino.IdNumeratoreDocumenti = (int)docmagazzino.NumeratoreAlternativo;
                        else
                            movimentomagazzino.IdNumeratoreDocumenti = docmagazzino.Id;


                        movimentomagazzino.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                        movimentomagazzino.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        movimentomagazzino.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                        MovimentiMagazzino.AggiornaMovimento(movimentomagazzino, true);

                        idclienteprec = r.idCliente;
                    }
                    LibreriaMagazzino.Model.Articoli articoloMagazzino = new LibreriaMagazzino.Model.Articoli();
                    Movimentimagazzinoarticoli dettaglio = new Movimentimagazzinoarticoli();


                    articoloMagazzino = ArchiviProvider.GetArticolo(r.IdArticolo);

                    rigo++;
                    dettaglio.IdMovimentoMagazzino = movimentomagazzino.Id;
                    dettaglio.IdDocumentoMagazzino = docmagazzino.Id;
                    dettaglio.Rigo = rigo;
                    dettaglio.IdArticolo = r.IdArticolo;
                    dettaglio.DescrizioneRigo = articoloMagazzino.Descrizione;
                    dettaglio.IdUnitaMisura = articoloMagazzino.IdUnitaMisura;



                    dettaglio.IdDeposito = r.IdDeposito;
                    // The line quantity is the shortfall: QuantitaDaRendere 10 and EsistenzaMdi 4
                    // give QuantitaImputata 6.
                    dettaglio.QuantitaImputata = r.QuantitaDaRendere - r.EsistenzaMdi;
                    dettaglio.CodiceIva = articoloMagazzino.CodiceIva;

                    // entrata is true only for the first article line of the whole run and is set
                    // to false right after this call. Every later LeggiArticolo call and every
                    // AggiornaArticolo call therefore receives false.
                    MovimentiMagazzino.LeggiArticolo(movimentomagazzino, dettaglio, articoloMagazzino, docmagazzino, entrata, magazzino, null);
                    entrata = false;
                    dettaglio.CoefficienteCaricoScarico = null;
                    // Quantity, then unit price, then amounts are computed before AggiornaArticolo
                    // stores the line. The line is then added to the header's list, which the
                    // totals at the next client change read.
                    MovimentiMagazzino.CalcoloQuantita(dettaglio.QuantitaImputata, dettaglio, DGMagazzino);
                    dettaglio.Sezionale = 1;
                    dettaglio.DataDocumento = new DateTime(2017, 12, 31);
                    MovimentiMagazzino.CalcoloPrezzoUnitario(dettaglio, articoloMagazzino, docmagazzino, DGMagazzino);
                    MovimentiMagazzino.CalcoloImportiArticolo(dettaglio, articoloMagazzino, docmagazzino.TipoRichiesta,DGMagazzino);
                    MovimentiMagazzino.AggiornaArticolo(false, dettaglio, movimentomagazzino, docmagazzino, entrata, magazzino,true,DGMagazzino);
                    movimentomagazzino.ListaMovimentiArticoli.Add(dettaglio);
                    cnt++;
                }

            }
            // Closes the movement of the last client; skipped when no row had a shortfall.
            if (idclienteprec != 0)
            {
                MovimentiMagazzino.CalcoloTotaleDocumento(docmagazzino, movimentomagazzino, false, DGMagazzino);
                MovimentiMagazzino.CalcoloTotaliDocumento(movimentomagazzino);
                MovimentiMagazzino.AggiornaMovimento(movimentomagazzino, false);
            }


            // Shown once the whole run ends, whether or not any movement was written.
            System.Windows.MessageBox.Show("Fine");



        }





        protected void OnPropertyChanged(string propertyName)
        {
            // Raises PropertyChanged only when a handler is attached.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }


        public void EsciPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
        }

    }
}
