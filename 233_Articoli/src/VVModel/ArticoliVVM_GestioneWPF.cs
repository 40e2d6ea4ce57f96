/*
 * Runs three jobs on the article view model: a filtered article listing sent to a report viewer, a
 * swap of one VAT code for another, and a price review page. The listing and the price review
 * start the same way. A filter dialog fills FiltriArticoli, the provider returns every printable
 * article, and a row is kept only if the shared filter helper and the page's own switches all
 * accept it. Rows are edited in place before display, so the same ArticoliStampa objects go from
 * the provider to the report or grid. The price page needs VediPagePrezzi to build its commands
 * first, and it keeps the row being edited in ArticoloModificaPrezzo until it is saved.
 */
using Articoli.Model;
using GestioneAnagrafica;
using Libreria;
using LibreriaMagazzino.Model;
using Main;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM  : INotifyPropertyChanged
    {
        #region stampa articoli
        /// <summary>
        /// Builds the article listing from the filter dialog and the print switches, then opens one
        /// of three reports: bill of materials, stock, or plain list.
        /// </summary>
        internal void StampaArticoli()
        {
            FiltriArticoli = new FiltriArticoli();
            var wind = new LibreriaMagazzino.WPFFiltriArticoli();
            // The dialog's return value replaces the fresh filter object. Only an explicit false
            // cancels, so a null DialogResult still goes on to print.
            FiltriArticoli = wind.ShowDialog();
            if (wind.DialogResult == false) return;

            var lista = new ObservableCollection<ArticoliStampa>();
            // The empty collection made above is thrown away; the provider's list is the real
            // source.
            lista = provider.GetArticoliStampa();
            var ls = new ObservableCollection<ArticoliStampa>();

            foreach (var itema in lista)
            {
                bool swok = true;
                // swok starts from the shared filter helper and the checks below can only set it
                // to false, so a row is printed only if every condition holds.
                swok = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, itema.IdProduttore, itema.IdCategoriaScontoAcquisti, itema.IdCategoriaScontoVendita, itema.IdGruppoMerce, itema.IdFornitoreAbituale, itema.AreaGeografica, itema.AnnoProduzione, itema.DataFineUtilizzo, itema.TipoArticolo,itema.htlTipoServizio);

                if (string.IsNullOrEmpty(itema.Barcode) && swStampaBarcode) swok = false;


                if (swStampaDistintaBase && !itema.swDistintaBase) swok = false;
                if (swMaterialeInvenduto && itema.swMaterialeInvenduto != true) swok = false;


                // The split is on htlTipoServizio. "H" keeps rows with any service type except
                // "M", "A" keeps rows with no service type, and "M" keeps only "M". Any other
                // value keeps every row.
                switch (StampaTipoArticolo)
                {
                    case "H":   //hotel
                        if (string.IsNullOrEmpty(itema.htlTipoServizio) || itema.htlTipoServizio == "M" ) swok = false;
                        break;
                    case "A":   //articoli
                        if (!string.IsNullOrEmpty(itema.htlTipoServizio) ) swok = false;
                        break;
                    case "M":   //minibar
                        if (itema.htlTipoServizio != "M") swok = false;
                        break;
                    default: break;
                }
                if (!swDescrizioneAggiuntiva) itema.DescrizioneAggiuntiva = string.Empty;
                if (itema.IdGruppoMerce != null)
                {
                    // First throws if the group id is not in ListaGruppiMerceologici, and that
                    // ends the whole print.
                    itema.GruppoMerce = ListaGruppiMerceologici.First(x => x.Id == itema.IdGruppoMerce).Descrizione;
                    itema.SiglaGruppoMerce = ListaGruppiMerceologici.First(x => x.Id == itema.IdGruppoMerce).Sigla;
                }
                // With "S", only articles whose end-of-use date is set and earlier than today
                // stay. With "N", an article is dropped once its set end date is today or earlier.
                if (ObsoletoArticoloFiltro == "S") if (FunzioniNumeriche.IsNullOrZero(itema.DataFineUtilizzo) || itema.DataFineUtilizzo >= DateTime.Today) swok = false;
                if (ObsoletoArticoloFiltro == "N") if (FunzioniNumeriche.IsNullOrZero(itema.DataFineUtilizzo) == false && itema.DataFineUtilizzo <= DateTime.Today) swok = false;

                // Blanking the purchase price keeps it off the report unless the user asked for
                // it.
                if (swStampaPrezzoAcquisto == false) itema.PrezzoAcquisto = null;
                if (swok) ls.Add(itema);
            }

            // "M" sorts by the group name filled in above. Any value other than C, D or M keeps
            // the provider's order.
            switch (Ordinamento)
            {
                case "C":
                    ls = new ObservableCollection<ArticoliStampa>(ls.OrderBy(o => o.Codice));
                    break;
                case "D":
                    ls = new ObservableCollection<ArticoliStampa>(ls.OrderBy(o => o.Descrizione));
                    break;
                case "M":
                    ls = new ObservableCollection<ArticoliStampa>(ls.OrderBy(o => o.GruppoMerce));
                    break;
                default:
                    break;
            }

            // The company name is the only parameter passed to every report.
            var para = new List<ParametriReport>();
            var par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            para.Add(par);

            // Ordinamento "M" gives "ArticoliMerceologico.rdlc" and anything else gives
            // "Articoli.rdlc". The stock branch below replaces this name.
            var Reportname = "Articoli";
            if (Ordinamento == "M") Reportname += "Merceologico";
            Reportname += ".rdlc";

            // Each component becomes one row that repeats the parent's columns. An article with
            // three components gives three rows, and one with none gives no rows. A child id
            // missing from ListaArticoli makes First throw.
            if (swStampaDistintaBase)
            {
                var lsa = new ObservableCollection<ArticoliStampaDB>();
                foreach (var itema in ls)
                {
                    foreach (var itemdb in itema.ListaDistinte)
                    {
                        var adb = new ArticoliStampaDB();
                        adb.Codice = itema.Codice;
                        adb.Produttore = itema.Produttore;
                        adb.Descrizione = itema.Descrizione;

                        var databreve = ListaArticoli.First(x => x.Id == itemdb.IdArticoloFiglio);
                        adb.CodiceDB = databreve.Codice;
                        adb.ProduttoreDB = databreve.Produttore;
                        adb.DescrizioneDB = databreve.Descrizione;
                        adb.Quantita = itemdb.Quantita;

                        lsa.Add(adb);
                    }

                }

                var m = new Main.ElsatixRepo("Articoli", lsa, "ArticoliDistinaBase.rdlc", para);

                m.ShowDialog();

            }
            else
            {
                // Each article is read again from the archive, and only its non-zero capacity and
                // prices go to the stock calculation.
                if (swStampaGiacenza)
                {
                    var lsag = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
                    var lsdg = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();

                    var ag = new LibreriaMagazzino.Model.ArticoliGiacenze();
                    foreach (var itema in ls)
                    {
                         var ar = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(itema.Id);
                        ag = new LibreriaMagazzino.Model.ArticoliGiacenze();
                        ag.Id = itema.Id;
                        if (FunzioniNumeriche.IsNullOrZero(ar.Capacita) == false) ag.Capacita = ar.Capacita;
                        if (FunzioniNumeriche.IsNullOrZero(ar.PrezzoVendita) == false) ag.PrezzoVendita = (decimal)ar.PrezzoVendita;
                        if (FunzioniNumeriche.IsNullOrZero(ar.PrezzoAcquisto) == false) ag.PrezzoAcquisto = (decimal)ar.PrezzoAcquisto;
                        lsag.Add(ag);
                    }

                    var dg = new LibreriaMagazzino.Model.DepositiGiacenze();
                    // When exactly one deposit has no end date, it is used without asking. With
                    // none or several, a window sets IdDepositoGiacenza, and cancelling or
                    // choosing nothing ends the print with no report.
                    if (ListaDepositi.Where(x => !x.DataFineUtilizzo.HasValue).Count() == 1) dg.Id = ListaDepositi.Where(x => !x.DataFineUtilizzo.HasValue).First().Id;
                    else
                    {
                        var windDeposito = new WPFArticoliDeposito(this);
                        windDeposito.ShowDialog();
                        if (windDeposito.DialogResult == false) return;
                        if (FunzioniNumeriche.IsNullOrZero(IdDepositoGiacenza)) return;
                        dg.Id = (int)IdDepositoGiacenza;
 
                    }
                    lsdg.Add(dg);

                    // Stock is worked out for the single chosen deposit, for the current year up
                    // to today. Results are matched back by article Id, and an article with no
                    // result keeps its Esistenza.
                    var lc = LibreriaMagazzino.Giacenze.CalcoloGiacenze(lsag, lsdg, DateTime.Now.Year, 1, DateTime.Now.Date, DateTime.Now.Date, DGMagazzino);
                    foreach (var item in lc)
                    {
                        var itema = ls.FirstOrDefault(x => x.Id == item.IdArticolo);
                        if (itema != null) itema.Esistenza = item.Esistenza;
                    }
                    
                    // swStampaGiacenza is already true here, so only swMaterialeInvenduto decides
                    // whether rows with null or zero stock are dropped.
                    if (swMaterialeInvenduto && swStampaGiacenza)
                        ls = new ObservableCollection<ArticoliStampa>(ls.Where(x => x.Esistenza != null && x.Esistenza != 0));

                    // The stock report name wins whatever ordering was chosen.
                    Reportname = "ArticoliEsistenza.rdlc";
                }


                var m = new Main.ElsatixRepo("Articoli", ls, Reportname, para);
                m.ShowDialog();
            }
        }


        #endregion
        #region CambioCodiceIva
        /// <summary>
        /// Puts the VAT code change control in the FunzioniVarie panel and removes anything that
        /// was there.
        /// </summary>
        internal void ChgCodiceIVA()
        {
            UCArticoliCambioCodiceIva UCav = new UCArticoliCambioCodiceIva(this);
            UCA.FunzioniVarie.Children.Clear();
            UCA.FunzioniVarie.Children.Add(UCav);
        }
        internal void CambioCodiceIva()
        {
            // Outside debug mode a password prompt comes first. Cancelling returns at once and
            // leaves the panel open.
            if (Libreria.InfoGlobali.ModalitaDebug == false)
            {
                var winin = new WPFInputPassword("","DATACASSA");
                winin.ShowDialog();
                if (winin.DialogResult != true) return;
            }
            // Nothing is written if either code is missing or both are the same. The panel still
            // closes.
            if (VecchioCodiceIva != null && NuovoCodiceIva != null)
            {
                if (VecchioCodiceIva != NuovoCodiceIva) provider.CambioCodiceIVA(VecchioCodiceIva, NuovoCodiceIva);
            }
            UCA.FunzioniVarie.Children.Clear();
        }

        #endregion
        #region Modifica prezzi

        /// <summary>
        /// Save is enabled only while a row with a non-zero Id is being edited.
        /// </summary>
        private bool AbilitaAggiornaPrezziCommand()
        {
            bool ok = true;
            if (ArticoloModificaPrezzo == null || ArticoloModificaPrezzo == null || ArticoloModificaPrezzo.Id == 0) ok = false;

            return ok;
        }

        /// <summary>
        /// Used by both the print and the percentage commands, which are enabled once the review
        /// list has at least one row.
        /// </summary>
        private bool AbilitaStampaPrezziCommand()
        {
            bool ok = true;
            if (ListaArticoliModificaPrezzo == null || ListaArticoliModificaPrezzo.Count() == 0) ok = false;
            return ok;
        }


        /// <summary>
        /// Opens the price page with every "missing" switch off and a new, empty edit item, so
        /// nothing from an earlier session stays.
        /// </summary>
        internal void ModificaPrezzi()
        {
            swMancanzaBarcode = false;
            swMancanzaPrezzoVendita = false;
            swMancanzaPrezzoAcquisto = false;
            swMancanzaGruppoMerceologico = false;
            swMancanzaLotti = false;
            ArticoloModificaPrezzo = new ArticoliStampa();
            VediPagePrezzi();
        }

        private void VediPagePrezzi()
        {
            // The commands are built again each time the page is shown, before the page binds them,
            // and leaving the page disposes only the save command.
            AggiornaPrezziCommand = new Controlli.Command.DelegateCommand((o) => AggiornaPrezzi(), (o) => AbilitaAggiornaPrezziCommand());
            StampaPrezziCommand = new Controlli.Command.DelegateCommand((o) => StampaPrezzi(), (o) => AbilitaStampaPrezziCommand());
            PercentualePrezziCommand = new Controlli.Command.DelegateCommand((o) => PercentualePrezzi(), (o) => AbilitaStampaPrezziCommand());
            Libreria.InfoPage.VediPage<UCArticoliModificaPrezzi>(this.ListaUC, this);
        }

       
        internal void EsciPageGestionePrezzi()
        {
            // The rest of the exit is left to the print page's exit routine.
            this.AggiornaPrezziCommand.Dispose();
            this.EsciPageGestioneStampa();

        }

        /// <summary>
        /// Rebuilds the review grid from the filter dialog and the "missing" switches, and works
        /// out each row's margin and markup.
        /// </summary>
        internal void VisualizzaModificaPrezzi()
        {
            int percentuale = 100;

            FiltriArticoli = new FiltriArticoli();
            var wind = new LibreriaMagazzino.WPFFiltriArticoli();
            FiltriArticoli=wind.ShowDialog();
            if (wind.DialogResult == false) return;

            var lista = new ObservableCollection<ArticoliStampa>();
            lista = provider.GetArticoliStampa();

            ListaArticoliModificaPrezzo = new ObservableCollection<ArticoliStampa>();

            foreach (var itema in lista)
            {

                bool swok = true;
                swok = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, itema.IdProduttore, itema.IdCategoriaScontoAcquisti, itema.IdCategoriaScontoVendita, itema.IdGruppoMerce, itema.IdFornitoreAbituale, itema.AreaGeografica, itema.AnnoProduzione, itema.DataFineUtilizzo, itema.TipoArticolo,itema.htlTipoServizio);

                if (swMancanzaBarcode)
                {
                    if (string.IsNullOrEmpty(itema.Barcode)) swok = true; else swok = false;
                }
                // Each later check runs only while swok is still true, so the switches combine.
                // With both the sale price and the group switches on, an article must lack both to
                // appear.
                if (swMancanzaPrezzoVendita && swok)
                {
                    if (FunzioniNumeriche.IsNullOrZero(itema.PrezzoVendita)) swok = true; else swok = false;
                }
                if (swMancanzaPrezzoAcquisto && swok)
                {
                    if (FunzioniNumeriche.IsNullOrZero(itema.PrezzoAcquisto)) swok = true; else swok = false;
                }
                if (swMancanzaGruppoMerceologico && swok)
                {
                    if (FunzioniNumeriche.IsNullOrZero(itema.IdGruppoMerce)) swok = true; else swok = false;
                }
                if (swMancanzaLotti && swok)
                {
                    if (itema.swLotti == false) swok = true; else swok = false;
                }
                if (swok)
                {
                    if (!swDescrizioneAggiuntiva) itema.DescrizioneAggiuntiva = string.Empty;
                    if (itema.IdGruppoMerce != null)
                    {
                        itema.GruppoMerce = ListaGruppiMerceologici.First(x => x.Id == itema.IdGruppoMerce).Descrizione;
                        itema.SiglaGruppoMerce = ListaGruppiMerceologici.First(x => x.Id == itema.IdGruppoMerce).Sigla;
                    }
                    // A missing price counts as zero here, so an item without a purchase price
                    // shows bridator whole sale price as margin.
                    itema.Netto = FunzioniNumeriche.ToDecimal(itema.PrezzoVendita) - FunzioniNumeriche.ToDecimal(itema.PrezzoAcquisto);
                    // A zero margin is shown as blank.
                    if (itema.Netto == 0) itema.Netto = null;

                    // Markup is the percentage of the sale price over the purchase price. For
                    // example, sale 15 and purchase 10 give (15/10)*100-100 = 50, and sale 12 and
                    // purchase 9 give 33.33 after rounding. With no purchase price, the markup is
                    // set to 100.
                    if (FunzioniNumeriche.IsNullOrZero(itema.PrezzoAcquisto) == false)
                    {
                        itema.Ricarica = ((itema.PrezzoVendita / itema.PrezzoAcquisto) * percentuale) - percentuale;
                    }
                    else itema.Ricarica = percentuale;

                    if (itema.Ricarica != null) itema.Ricarica = FunzioniNumeriche.Arrotonda((decimal)itema.Ricarica, 2);
                    ListaArticoliModificaPrezzo.Add(itema);
                }
            }
        }

        /// <summary>
        /// Called with the row picked in the grid. That row becomes the edited item and focus moves
        /// to the sale price box.
        /// </summary>
        internal void ModificaPrezzi(ArticoliStampa articolistampa)
        {
            ArticoloModificaPrezzo = articolistampa;
            UCAMP.txtPrezzoVendita.Focus();
        }

        internal void AggiornaPrezzi()
        {
            // After saving, a new empty item replaces the edited one, so the next edit starts
            // blank.
            provider.AggiornaPrezzi(ArticoloModificaPrezzo);
            ArticoloModificaPrezzo = new ArticoliStampa();

        }

        #endregion

    }
}
