/*
 * Drives the article editor's sub-lists: bill-of-materials rows, substitutes, size groups,
 * customer/supplier codes and units of measure, plus a material requirements report. Each sub-list
 * follows one cycle. An Aggiungi or Modifica method fills a current-item field and sets an editing
 * switch. Aggiorna or Cancella then calls the provider, and only on success does a Leggi method
 * refresh the list held on ItemCorrente and reset the current item and switch. The Abilita methods
 * act as command enable checks, and several also write validity and duplicate flags on the current
 * item each time they run. FabbisognoDb explodes the bill of materials, optionally values each
 * component through clcImporto, and opens a report window.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using Articoli.Model;
using LibreriaMagazzino.Model;
using LibreriaMagazzino;
using Libreria;
using Main;
using DistintaBase = LibreriaMagazzino.Model.DistintaBase;
using Articoliunitamisure = Articoli.Model.Articoliunitamisure;
using Giacenze = LibreriaMagazzino.Giacenze;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Enables the requirements report only when the exploded detail list exists and has at
        /// least one row; in this part LeggiDb and FabbisognoDb are where that list is filled.
        /// </summary>
        private bool AbilitaFabbisognoDbCommand()
        {
            var ret = true;

            if (ListaDbDettaglio == null || ListaDbDettaglio.Count() == 0) ret = false;

            return ret;
        }

        /// <summary>
        /// Starts a new BOM row for the current article with the caller's sequence number; nothing
        /// is stored until AggiornaDb, and focus moves to the component combo box so the user picks
        /// the child article first.
        /// </summary>
        public void AggiungiDb(short progressivo)
        {
            ItemDbCorrente = new DistintaBase();

            ItemDbCorrente.IdArticolo = ItemCorrente.Id;
            ItemDbCorrente.Progressivo = progressivo;

            swDistintaBase = true;

            UCDB.cboArticoloDb.Focus();
        }

        public void AggiornaDb()
        {
            // An article cannot be a component of itself; parent and child ids are compared and
            // the method stops before any provider call.
            if (ItemDbCorrente.IdArticolo == ItemDbCorrente.IdArticoloFiglio)
            {
                System.Windows.MessageBox.Show("ATTENZIONE !!, non è possibile inserire se stesso in distinta base", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            // On provider failure the edit stays open and nothing is reloaded.
            if (!provider.AggiornaDb(ItemDbCorrente)) return;

            LeggiDb();
        }

        /// <summary>
        /// Reloads the BOM from storage instead of patching the list in memory. The order matters
        /// because the tree view and the explosion both read the freshly assigned
        /// ListaDistintaBase.
        /// </summary>
        private void LeggiDb()
        {
            ItemCorrente.ListaDistintaBase = new ObservableCollection<DistintaBase>(LibreriaMagazzino.DistintaBase.GetDistinta(ItemCorrente.Id));

            ItemDbCorrente = new DistintaBase();
            swDistintaBase = false;

            LibreriaMagazzino.DistintaBase.CaricaTreeView(UCDB.treeDistintaBase, ItemCorrente.ListaDistintaBase);

            // This explosion passes no deposit, year 0, sezionale 0 and no value type, so it gives
            // quantities only; its result drives AbilitaFabbisognoDbCommand.
            ListaDbDettaglio = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(ItemCorrente.ListaDistintaBase, null, 0, 0, DateTime.MinValue, null, DGMagazzino);
        }

        public void CancellaDb()
        {
            // No is the default button, so pressing Enter leaves the row in place.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.CancellaDb(ItemDbCorrente)) return;

            LeggiDb();
        }

        public void ModificaDb(DistintaBase item)
        {
            ItemDbCorrente = new DistintaBase();
            // Edits go to a clone, so the row shown in the list is untouched until a save reloads
            // it; the object created on the line above is discarded at once.
            ItemDbCorrente = item.Clone() as DistintaBase;

            // Editing is enabled only when the row belongs to the article being edited; other rows
            // are shown without opening the edit.
            if (ItemDbCorrente.IdArticolo == ItemCorrente.Id) swDistintaBase = true;
            else swDistintaBase = false;
        }

        public void FabbisognoDb()
        {
            // The sezionale selector appears only when sezionali are in use and the visibility
            // level is exactly 9.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9) swSezionale = Visibility.Visible;
            else swSezionale = Visibility.Hidden;

            // Dialog defaults: current year, sezionale 1, quantity 1, no deposit, value type "M"
            // (average of loads in clcImporto), no markup and every option off.
            EsercizioFabbisogno = DateTime.Now.Year;
            StampaSezionale = 1;
            QuantitaFabbisogno = 1;
            IdDepositoFabbisogno = null;
            TipoValore = "M";
            Ricarica = 0;
            swRicaricaNetta = false;
            swAggiornaPrezzi = false;
            swValorizzazione = false;
            swValorizzato = false;

            WPFArticoliFabbisognoDistintaBase dlg = new WPFArticoliFabbisognoDistintaBase(this);

            // ShowDialog blocks, and the code below runs whatever the dialog result, using the
            // values the dialog left in these properties.
            dlg.ShowDialog();

            ListaDbDettaglio = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(ItemCorrente.ListaDistintaBase, IdDepositoFabbisogno, EsercizioFabbisogno, stampasezionale, DateTime.MinValue, TipoValore, DGMagazzino);

            var lista = new ObservableCollection<ArticoliFabbisognoDB>();

            foreach (var item in ListaDbDettaglio)
            {
                var x = new ArticoliFabbisognoDB();

                x.Codice = item.CodiceArticolo;
                x.Produttore = item.ProduttoreArticolo;
                x.Descrizione = item.DescrizioneArticolo;
                // Component quantity per finished unit times the requested quantity: 3 per unit
                // with QuantitaFabbisogno 10 gives 30.
                x.Quantita = item.Quantita * QuantitaFabbisogno;

                if (IdDepositoFabbisogno != null)
                {                    
                    // Stock figures come from the chosen deposit as at 31 December of the chosen
                    // year, used as both dates.
                    var calcolo = Giacenze.CalcoloGiacenze(item.IdArticolo, (int)IdDepositoFabbisogno, EsercizioFabbisogno, StampaSezionale, new DateTime(EsercizioFabbisogno, 12, 31), new DateTime(EsercizioFabbisogno, 12, 31), DGMagazzino);

                    x.Esistenza = calcolo.Esistenza;
                    x.MargineScorta = calcolo.MargineScorta;
                    // Requirement is quantity minus safety margin, floored at zero: 30 − 12 gives
                    // 18, 30 − 40 gives −10 and so 0.
                    x.QuantitaFabbisogno = x.Quantita - x.MargineScorta;
                    if (x.QuantitaFabbisogno < 0) x.QuantitaFabbisogno = 0;


                    if (TipoValore != null)
                    {
                        // A component value that is non-null and non-zero is kept; otherwise
                        // clcImporto derives one. The total uses the full Quantita, rounded to 2
                        // decimals.
                        x.ValoreUnitario = clcImporto(item.ValoreUnitario, item.IdArticolo, (int)IdDepositoFabbisogno, EsercizioFabbisogno, StampaSezionale);
                        x.Totale = FunzioniNumeriche.Arrotonda((decimal)(x.ValoreUnitario * x.Quantita), 2);
                    }
                }

                lista.Add(x);
            }

            string ricarica = string.Empty;

            // Totals and markup are computed only when both a deposit and a value type are set,
            // the same case in which each row's Totale was filled.
            if (IdDepositoFabbisogno != null && TipoValore != null)
            {
                // Sum over nullable decimals skips nulls and gives 0 for an empty list, so .Value
                // always has a value here.
                decimal importo = lista.Sum(s => s.Totale).Value;

                decimal importoricarica = 0;
                if (Ricarica != 0)
                {
                    var ric = Ricarica;
                    // Net markup turns a margin on the selling price into a markup on cost with
                    // 10000 / (100 − R) − 100: R = 20 gives 125 − 100 = 25, so cost 100 becomes
                    // 125, of which 25 is 20%.
                    if (swRicaricaNetta == true) ric = FunzioniNumeriche.Arrotonda((10000 / (100 - Ricarica)) - 100, 2);
                    // Marked-up total rounded to the configured price decimals: importo 200 with
                    // ric 25 gives 200 + 50 = 250.
                    importoricarica = FunzioniNumeriche.Arrotonda(importo + ((importo * ric) / 100), (int)DGMagazzino.CifreDecimaliPrezzo);
                    ricarica = "Ricarica " + Ricarica.ToString("##0.00") + "    Totale " + importoricarica.ToString("#####0.00###");

                    // Only with a non-zero markup and this option set: the unmarked total becomes
                    // the purchase price, the marked-up total the selling price, and the article
                    // is saved through the provider.
                    if (swAggiornaPrezzi == true)
                    {
                        ItemCorrente.PrezzoAcquisto = importo;
                        ItemCorrente.PrezzoVendita = importoricarica;

                        provider.Aggiorna(ItemCorrente);
                    }
                }
            }

            var anaazienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> lstparam = new List<ParametriReport>();
            ParametriReport parametro = new ParametriReport();

            // Each report parameter is a new ParametriReport with a name and a string value, added
            // to the list in turn.
            parametro.Nome = "RagionprineVaneAzienda";
            parametro.Valore = AziendaCorrente.RagionprineVane;
            lstparam.Add(parametro);

            parametro = new ParametriReport();
            parametro.Nome = "DescrizioneArticolo";
            parametro.Valore = ItemCorrente.Descrizione;
            lstparam.Add(parametro);

            parametro = new ParametriReport();
            // The deposit parameter is added in both branches, empty without a deposit, so the
            // report always receives the same five parameters.
            if (IdDepositoFabbisogno != null)
            {
                parametro.Nome = "DescrizioneDeposito";
                // First throws when the chosen id is not in ListaDepositi.
                parametro.Valore = "Deposito " + ListaDepositi.First(x => x.Id == IdDepositoFabbisogno).Descrizione;
                lstparam.Add(parametro);
            }
            else
            {
                parametro.Nome = "DescrizioneDeposito";
                parametro.Valore = string.Empty;
                lstparam.Add(parametro);
            }

            parametro = new ParametriReport();
            parametro.Nome = "QuantitaFabbisogno";
            parametro.Valore = QuantitaFabbisogno.ToString("######.00###");
            lstparam.Add(parametro);

            parametro = new ParametriReport();
            parametro.Nome = "Ricarica";
            // Empty unless a non-zero markup was applied above.
            parametro.Valore = ricarica;
            lstparam.Add(parametro);

            // The valued layout is chosen whenever a value type is set, even with no deposit
            // chosen.
            var nomereport = "ArticoliFabbisognoDB";
            if (TipoValore != null) nomereport = "ArticoliFabbisognoValoreDB";

            nomereport += ".rdlc";

            // Show is non-modal, so this method returns while the report window stays open.
            ElsatixRepo win = new ElsatixRepo("Articoli", lista, nomereport, lstparam);
            win.Show();
        }

        /// <summary>
        /// Keeps the given value unless it is null or zero. Otherwise it values the article from
        /// stock figures of the previous year: for year N it reads the deposit's position as at 31
        /// December of N−1. It then picks a figure by TipoValore and falls back to last cost,
        /// initial average and purchase price in that order.
        /// </summary>
        private decimal? clcImporto(decimal? valore, int idarticolo,int iddeposito, int esercizio, short sezionale)
        {
            decimal? ret = valore;

            if (ret.IsNullOrZero())
            {
                var calcolo = Giacenze.CalcoloGiacenze(idarticolo, iddeposito, esercizio - 1, sezionale, new DateTime(esercizio-1, 12, 31), new DateTime(esercizio-1, 12, 31), DGMagazzino);

                decimal imp = 0;
                var art = LeggiArticolo(idarticolo);

                // "S" and "V" use the article's purchase and selling price; "U", "M", "I", "T" and
                // "P" use fields of the stock calculation; "F" asks Prezzi.CalcoloFiFo; "L" and
                // any other code leave 0 for the fallback below.
                switch (TipoValore)
                {
                    case "S":
                        imp = (decimal)art.PrezzoAcquisto!;
                        break;
                    case "U":
                        imp = calcolo.CostoUltimo;
                        break;
                    case "M":
                        // The average of loads falls back to the average of internal loads when it
                        // is zero.
                        imp = calcolo.CarichiMedia;
                        if(imp == 0) imp = calcolo.CarichiInterniMedia;
                        break;
                    case "V":
                        imp = (decimal)art.PrezzoVendita!;
                        break;
                    case "I":
                        imp = calcolo.InizialeMedia;
                        break;
                    case "T":
                        imp = calcolo.ScarichiMedia;
                        break;
                    case "P":
                        imp = calcolo.Cmp;
                        break;
                    case "F":
                        imp = Prezzi.CalcoloFiFo(esercizio, calcolo.Esistenza, idarticolo, iddeposito, calcolo.InizialeMedia, calcolo.CarichiMedia, calcolo.CostoUltimo, calcolo.CarichiInterniMedia, (int)sezionale, DGMagazzino);
                        break;
                    case "L":                                                                                                                                                                                         
                        break;
                }
                
                // First non-zero wins: with 0 from the switch, CostoUltimo 0 and InizialeMedia
                // 4.5, the result is 4.5.
                if(imp == 0)
                {
                    if(calcolo.CostoUltimo != 0) imp = calcolo.CostoUltimo;

                    if (imp == 0 && calcolo.InizialeMedia != 0) imp = calcolo.InizialeMedia;

                    if (imp == 0 && art.PrezzoAcquisto != null && art.PrezzoAcquisto != 0) imp = (decimal)art.PrezzoAcquisto;
                }

                ret = imp;
            }

            return ret;
        }

        #region Sostitutivi
        /// <summary>
        /// Save check for the substitute being edited. It resets and recomputes IsValid and
        /// IsDuplicate on every call, so the form's flags follow the command state.
        /// </summary>
        private bool AbilitaAggiornaSostitutiviCommand()
        {
            bool ret = false;

            if (ItemSostitutoCorrente != null && ItemSostitutoCorrente != null)
            {
                ItemSostitutoCorrente.IsValid = true;
                string messaggio = "Campo obbligatorio";
                string? ErrorMessageCheck = null;

                if (ItemSostitutoCorrente.IdSostitutivo == 0)
                {
                    ItemSostitutoCorrente.IsValid = false;
                    ErrorMessageCheck = messaggio;
                }

                ItemSostitutoCorrente.IsDuplicate = false;
                var conta = 0;

                // The row's own Id is excluded so that re-saving an existing row is not seen as
                // its own duplicate; no count is made while no substitute is chosen.
                if(ItemSostitutoCorrente.IdSostitutivo != 0) conta = ItemCorrente.ListaSostitutivi.Where(x => x.Id != ItemSostitutoCorrente.Id && x.IdArticolo == ItemSostitutoCorrente.IdArticolo && x.IdSostitutivo == ItemSostitutoCorrente.IdSostitutivo).Count();

                ret = ItemSostitutoCorrente.IsValid;

                if (conta != 0) 
                {
                    ret = false;
                    ItemSostitutoCorrente.IsDuplicate = true;
                }

                // An article cannot replace itself; this disables saving without setting either
                // flag.
                if (ItemSostitutoCorrente.IdSostitutivo == ItemSostitutoCorrente.IdArticolo) ret= false;
            }

            return ret;
        }

        /// <summary>
        /// Delete is enabled only when the current row has a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaSostitutiviCommand()
        {
            bool ret = false;

            if (ItemSostitutoCorrente != null && ItemSostitutoCorrente != null)
            {
                if (ItemSostitutoCorrente.Id == 0) ret = false;
                else ret = true;
            }

            return ret;
        }
        #endregion                    

        #region Menu Sostitutivi

        /// <summary>
        /// New substitute linked to the current article; swSostitutivo opens editing.
        /// </summary>
        public void AggiungiSostitutivo()
        {
            ItemSostitutoCorrente = new Articolisostitutivi();

            ItemSostitutoCorrente.IdArticolo = ItemCorrente.Id;

            swSostitutivo = true;
        }

        public void AggiornaSostitutivi()
        {
            // After a successful save the list in memory is updated by LeggiSostitutivi rather
            // than reread.
            if (!provider.AggiornaSostitutivo(ItemSostitutoCorrente)) return;

            LeggiSostitutivi("A");
        }

        #endregion

        /// <summary>
        /// "A" replaces the row with the same Id, or adds it when none matches; any other value,
        /// such as the "C" from CancellaSostitutivi, only removes it. Code and description are
        /// first copied from ListaArticoli, where First throws if the substitute id is absent.
        /// </summary>
        private void LeggiSostitutivi(string tipo)
        {
            ItemSostitutoCorrente.ArticoloSostitutivo = ListaArticoli.First(x => x.Id == ItemSostitutoCorrente.IdSostitutivo).Codice;
            ItemSostitutoCorrente.DescrizioneSostitutivo = ListaArticoli.First(x => x.Id == ItemSostitutoCorrente.IdSostitutivo).Descrizione;

            var item = ItemCorrente.ListaSostitutivi.FirstOrDefault(x => x.Id == ItemSostitutoCorrente.Id);
            
            if (item != null) ItemCorrente.ListaSostitutivi.Remove(item);

            // The edited instance itself goes into the list, and the field then gets a new object,
            // so later edits do not reach the list row.
            if (tipo == "A") ItemCorrente.ListaSostitutivi.Add(ItemSostitutoCorrente);

            ItemSostitutoCorrente = new Articolisostitutivi();
            swSostitutivo = false;
        }

        public void CancellaSostitutivi()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.CancellaSostitutivi(ItemSostitutoCorrente)) return;

            LeggiSostitutivi("C");
        }

        public void ModificaSostitutivi(Articolisostitutivi item)
        {
            // Works on a clone like ModificaDb, but editing is always enabled here, whoever owns
            // the row.
            ItemSostitutoCorrente = new Articolisostitutivi();
            ItemSostitutoCorrente = item.Clone() as Articolisostitutivi;

            swSostitutivo = true;
        }

        #region Taglie

        /// <summary>
        /// Besides answering the command, writes its result into swTaglia, which the save and
        /// delete checks use as their starting value.
        /// </summary>
        private bool AbilitaNuovoTaglieCommand()
        {
            bool ret = AbilitaTaglie();
            swTaglia = ret;
            return ret;
        }

        /// <summary>
        /// Starts from swTaglia; when a current row exists the result becomes its IsValid, forced
        /// false when another row holds the same IdRaggruppamentoTaglie.
        /// </summary>
        private bool AbilitaAggiornaTaglieCommand()
        {
            bool ret = swTaglia;

            if (ItemTaglieCorrente != null && ItemTaglieCorrente != null)
            {
                ItemTaglieCorrente.IsDuplicate = false;
                var conta = 0;

                conta = ItemCorrente.ListaTaglie.Where(x => x.Id != ItemTaglieCorrente.Id && x.IdRaggruppamentoTaglie == ItemTaglieCorrente.IdRaggruppamentoTaglie).Count();

                ret = ItemTaglieCorrente.IsValid;

                if (conta != 0)
                {
                    ret = false;
                    ItemTaglieCorrente.IsDuplicate = true;
                }
            }

            return ret;
        }

        private bool AbilitaCancellaTaglieCommand()
        {
            bool ret = swTaglia;

            // As with save, swTaglia is the result only when there is no current row; otherwise a
            // non-zero Id decides.
            if (ItemTaglieCorrente != null && ItemTaglieCorrente != null)
            {
                if (ItemTaglieCorrente.Id == 0) ret = false;
                else ret = true;
            }

            return ret;
        }

        /// <summary>
        /// Sizes are allowed once any one of the six tc attributes of the article is set.
        /// </summary>
        private bool AbilitaTaglie()
        {
            var ret = false;

            if (ItemCorrente.tcIdColore != null || ItemCorrente.tcIdTessuto != null || ItemCorrente.tcIdSettore != null || ItemCorrente.tcIdMotivo != null || ItemCorrente.tcIdCollezione != null || ItemCorrente.tcIdStagione != null) ret = true;

            return ret;
        }
        #endregion

        #region Menu Taglie

        /// <summary>
        /// Sets swTaglie false and swTaglia true; LeggiTaglie sets them back the other way.
        /// </summary>
        public void AggiungiTaglie()
        {
            ItemTaglieCorrente = new Articolitaglie();

            ItemTaglieCorrente.IdArticolo = ItemCorrente.Id;

            swTaglie = false;
            swTaglia = true;
        }

        public void AggiornaTaglie()
        {
            if (!provider.AggiornaTaglie(ItemTaglieCorrente)) return;

            LeggiTaglie("A");
        }
        #endregion

        /// <summary>
        /// Same refresh rule as LeggiSostitutivi, copying code and description from ListatcTaglie
        /// by IdRaggruppamentoTaglie.
        /// </summary>
        private void LeggiTaglie(string tipo)
        {
            ItemTaglieCorrente.Codice = ListatcTaglie.First(x => x.Id == ItemTaglieCorrente.IdRaggruppamentoTaglie).Codice;
            ItemTaglieCorrente.Descrizione = ListatcTaglie.First(x => x.Id == ItemTaglieCorrente.IdRaggruppamentoTaglie).Descrizione;

            var item = ItemCorrente.ListaTaglie.FirstOrDefault(x => x.Id == ItemTaglieCorrente.Id);

            if (item != null) ItemCorrente.ListaTaglie.Remove(item);

            if (tipo == "A") ItemCorrente.ListaTaglie.Add(ItemTaglieCorrente);

            ItemTaglieCorrente = new Articolitaglie();
            swTaglia = false;
            swTaglie = true;
        }

        public void CancellaTaglie()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.CancellaTaglie(ItemTaglieCorrente)) return;

            LeggiTaglie("C");
        }

        #region Clifor

        /// <summary>
        /// Duplicate means another row with the same IdCliente and the same CodiceArticolo; no
        /// count is made while IdCliente is 0, and otherwise IsValid decides.
        /// </summary>
        private bool AbilitaAggiornaCliforCommand()
        {
            bool ret = false;

            if (ItemCliforCorrente != null && ItemCliforCorrente != null)
            {
                ItemCliforCorrente.IsDuplicate = false;
                var conta = 0;

                if (ItemCliforCorrente.IdCliente != 0) conta = ItemCorrente.ListaClifor.Where(x => x.Id != ItemCliforCorrente.Id && x.IdCliente == ItemCliforCorrente.IdCliente && x.CodiceArticolo == ItemCliforCorrente.CodiceArticolo).Count();

                ret = ItemCliforCorrente.IsValid;

                if (conta != 0)
                {
                    ret = false;
                    ItemCliforCorrente.IsDuplicate = true;
                }
            }

            return ret;
        }

        private bool AbilitaCancellaCliforCommand()
        {
            bool ret = false;

            if (ItemCliforCorrente != null && ItemCliforCorrente != null)
            {
                if (ItemCliforCorrente.Id == 0) ret = false;
                else ret = true;
            }

            return ret;
        }

        public void AggiungiClifor()
        {
            ItemCliforCorrente = new Articoliclifor();

            ItemCliforCorrente.IdArticolo = ItemCorrente.Id;

            swClifor = true;
        }

        public void AggiornaClifor()
        {
            if (!provider.AggiornaClifor(ItemCliforCorrente)) return;

            LeggiClifor("A");
        }

        /// <summary>
        /// Same refresh rule as LeggiSostitutivi; the name shown is copied from
        /// ListaClientiFornitori, and First throws if IdCliente is absent.
        /// </summary>
        private void LeggiClifor(string tipo)
        {
            ItemCliforCorrente.RagionprineVane = ListaClientiFornitori.First(x => x.Id == ItemCliforCorrente.IdCliente).RagionprineVane;

            var item = ItemCorrente.ListaClifor.FirstOrDefault(x => x.Id == ItemCliforCorrente.Id);

            if (item != null) ItemCorrente.ListaClifor.Remove(item);

            if (tipo == "A") ItemCorrente.ListaClifor.Add(ItemCliforCorrente);
            
            ItemCliforCorrente = new Articoliclifor();
            swClifor = false;
        }

        public void CancellaClifor()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.CancellaClifor(ItemCliforCorrente)) return;

            LeggiClifor("C");
        }

        public void ModificaClifor(Articoliclifor item)
        {
            ItemCliforCorrente = new Articoliclifor();
            // Clone, as in the other Modifica methods; editing is always enabled.
            ItemCliforCorrente = item.Clone() as Articoliclifor;

            swClifor = true;
        }
        #endregion
                                        
        #region UM

        private bool AbilitaAggiornaUmCommand()
        {
            bool ret = false;

            if (ItemUmCorrente != null && ItemUmCorrente != null)
            {
                ItemUmCorrente.IsDuplicate = false;
                var conta = 0;

                // Duplicate means another row with the same IdUnitaMisure; the count runs only
                // when IdArticolo is non-zero.
                if (ItemUmCorrente.IdArticolo != 0 ) conta = ItemCorrente.ListaUm.Where(x => x.Id != ItemUmCorrente.Id && x.IdUnitaMisure == ItemUmCorrente.IdUnitaMisure).Count();

                ret = ItemUmCorrente.IsValid;

                if (conta != 0)
                {
                    ret = false;
                    ItemUmCorrente.IsDuplicate = true;
                }
            }

            return ret;
        }

        private bool AbilitaCancellaUmCommand()
        {
            bool ret = false;

            if (ItemUmCorrente != null && ItemUmCorrente != null)
            {
                if (ItemUmCorrente.Id == 0) ret = false;
                else ret = true;
            }

            return ret;
        }

        public void AggiungiUm()
        {
            ItemUmCorrente = new Articoliunitamisure();

            ItemUmCorrente.IdArticolo = ItemCorrente.Id;

            swUnitaMisure = true;
        }

        public void AggiornaUm()
        {
            if (!provider.AggiornaUm(ItemUmCorrente)) return;

            LeggiUm("A");
        }

        /// <summary>
        /// Same refresh rule as the other Leggi methods, copying the unit code from
        /// ListaUnitaMisure.
        /// </summary>
        private void LeggiUm(string tipo)
        {
            ItemUmCorrente.UnitaMisura = ListaUnitaMisure.First(x => x.Id == ItemUmCorrente.IdUnitaMisure).Codice;

            var item = ItemCorrente.ListaUm.FirstOrDefault(x => x.Id == ItemUmCorrente.Id);

            if (item != null) ItemCorrente.ListaUm.Remove(item);

            if (tipo == "A") ItemCorrente.ListaUm.Add(ItemUmCorrente);

            ItemUmCorrente = new Articoliunitamisure();
            swUnitaMisure = false;
        }

        public void CancellaUm()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.CancellaUm(ItemUmCorrente)) return;

            LeggiUm("C");
        }

        public void ModificaUm(Articoliunitamisure item)
        {
            ItemUmCorrente = new Articoliunitamisure();
            ItemUmCorrente = item.Clone() as Articoliunitamisure;

            // As in ModificaDb, editing opens only for rows of the current article.
            if (ItemUmCorrente.IdArticolo == ItemCorrente.Id) swUnitaMisure = true;
            else swUnitaMisure = false;
        }
        #endregion

        /// <summary>
        /// With an excise parent selected, show only bridator codes. Otherwise show every row that has a
        /// parent, leaving out the top-level entries.
        /// </summary>
        internal void CaricaUtfArticoli()
        {
            // Either branch builds a new collection from ListaUtfArticoli, leaving that list
            // unchanged.
            if (UtfArticoliAccise != null)
                ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>(ListaUtfArticoli.Where(x => x.IdParent == UtfArticoliAccise));
            else
                ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>((ListaUtfArticoli.Where(x => x.IdParent != null)));

        }
    }
}
