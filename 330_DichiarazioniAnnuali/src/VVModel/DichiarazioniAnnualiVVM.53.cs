/*
 * Partial view-model code for several sections of the annual declaration (SY, ST, ST2, SV, SX,
 * SS). Each Mostra method takes the model year as AnnoRedditi + 1 and returns if esistemodello
 * reports no model for that year. Otherwise it builds DelegateCommands whose can-execute
 * predicates enable or disable the buttons, creates the year-specific user control by type name,
 * and hands itself to that control through its "model" property. It then puts the control into the
 * host view on top of ListaUC and loads the data through provider. The row-based sections (ST2,
 * SV, SX) follow a new, save or delete cycle that renumbers and reloads the list, sharing
 * AziendaCorrente, AnnoRedditi, ModificaST and QuadroAttivo.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Gestione;
using DichiarazioniAnnuali.Model;
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM:ZENRELORModel
    {
        #region Quadro SY
        /// <summary>
        /// Enabled only when there is more than one SY page and the current one is not the first;
        /// with TotQuadriSY 3, Progressivo 1 gives false and 2 gives true. The count check comes
        /// first, so QuadroSYCorrente is not read when there are zero or one pages.
        /// </summary>
        private bool AbilitaRigoSYPrecedente()
        {
            if (TotQuadriSY <= 1)
                return false;
            else
                return QuadroSYCorrente.Progressivo > 1;
        }
        /// <summary>
        /// Mirror of the previous check: with TotQuadriSY 3, Progressivo 3 gives false and 2 gives
        /// true, so navigation assumes progressives run from 1 to TotQuadriSY.
        /// </summary>
        private bool AbilitaRigoSYSuccessivo()
        {
            if (TotQuadriSY <= 1)
                return false;
            else
                return QuadroSYCorrente.Progressivo < TotQuadriSY;
        }
        #endregion
        //++++++++++++++++++   Quadro ST
        #region Quadro ST 
        private void ricaricadatist()
        {
            // The selection is cleared before renumbering and reloading, so no edited row stays
            // bound to the list that is about to be replaced.
            RigoSTCorrente = null;
            provider.RiordinaProgressiviST(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoST();
            ModificaST = false;
        }
        #endregion
        ////////////////////    Quadro ST2       /////////////////////
        #region Quadro ST2
        public void MostraST2()
        {
            // The model year follows the income year: with AnnoRedditi 2020 the ST2 control is
            // looked up for 2021.
            int anno = AnnoRedditi + 1;
            // If no ST2 model exists for that year the method returns before any command or view
            // state is touched.
            if (!esistemodello("ST2", anno))
                return;
            // AnnoModello must be set here because the control type name below is built from it,
            // for example DichiarazioniAnnuali.Anno2021.UCQuadroST2.
            AnnoModello = anno;
            EsciQuadroST2Command = new DelegateCommand(o => esciquadri(),
                                                    o => true);
            NuovoRigoST2Command = new DelegateCommand(o => NuovoRigoST2(),
                                                    o => true);
            AggiornaRigoST2Command = new DelegateCommand(o => AggiornaRigoST2(),
                                                    o => AbilitaAggiornaRigoST2());
            CancellaRigoST2Command = new DelegateCommand(o => CancellaRigoST2(),
                                                    o => AbilitaCancellaRigoST2());
            // Renumbering shares the AbilitaDateST2 predicate, so it is available only when the
            // list has at least one row.
            RinumeraRigoST2Command = new DelegateCommand(o => RinumeraRigoST2(),
                                                    o => AbilitaDateST2());
            DateST2Command = new DelegateCommand(o => DateST2(),
                                                    o => AbilitaDateST2());


            // Expects the view on top of ListaUC to be a UCModelloST2Gestione; with any other type
            // the cast yields null and the Children.Add below cannot run.
            UCModelloST2Gestione modello = ListaUC.Peek() as UCModelloST2Gestione;
            string uc = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroST2";
            UserControl quadro = creaElemento(uc) as UserControl;
            QuadroAttivo = quadro;
            // The created control must expose a public property named model; the view model
            // assigns itself to it so the control binds to this instance.
            QuadroAttivo.GetType().GetProperty("model").SetValue(QuadroAttivo, this);
            // ST2 adds the control to the grid's children, while SX, SS and SY replace
            // svmodello.Content.
            modello.grigliamodello.Children.Add(QuadroAttivo);
            CaricaElencoST2();
            // ModificaST is the edit flag shared by the ST, ST2, SV and SX sections, so each one
            // resets it on entry.
            ModificaST = false;
        }
        /// <summary>
        /// False both when the list was never loaded (null) and when it is empty.
        /// </summary>
        public bool AbilitaDateST2()
        {
            if (RighiST2 == null)
                return false;
            return RighiST2.Count > 0;
        }
        /// <summary>
        /// Renumbers the stored ST2 progressives for the current company and year; RighiST2 is not
        /// reloaded here.
        /// </summary>
        public void RinumeraRigoST2()
        {
            provider.RiordinaProgressiviST2(AziendaCorrente.Id, AnnoRedditi);
        }
        public void DateST2()
        {
            int? id = null;
            // The dialog offers only Yes or No. Yes leaves id null and applies standard dates to
            // every company; No restricts them to the current one.
            MessageBoxResult isalltrue = MessageBox.Show("Tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (isalltrue == MessageBoxResult.No)
                id = AziendaCorrente.Id;
            provider.DateStandard("ST2", id, AnnoRedditi);
            // The list is reloaded so the rows show the dates written by DateStandard.
            CaricaElencoST2();
        }
        /// <summary>
        /// When no company is selected this does nothing and the previous RighiST2 remains.
        /// </summary>
        public void CaricaElencoST2()
        {
            if (AziendaCorrente != null)
                RighiST2 = provider.GetElencoST2(AziendaCorrente.Id, AnnoRedditi);
        }
        public void NuovoRigoST2()
        {
            // ModificaST switches the view into edit mode for the new row.
            ModificaST = true;
            RigoST2Corrente = new Quadrost2();
            // The company id is cast to short, so it is expected to fit in 16 bits. The new row
            // keeps Id 0, so delete stays disabled until it is saved.
            RigoST2Corrente.IdAzienda = (short)AziendaCorrente.Id;
            RigoST2Corrente.Anno = AnnoRedditi;
            daifocus();
        }
        bool AbilitaAggiornaRigoST2()
        {
            return RigoST2Corrente != null;
        }
        /// <summary>
        /// RigoST2Corrente is not null here because AbilitaAggiornaRigoST2 gates the command.
        /// </summary>
        public void AggiornaRigoST2()
        {
            // A row without a tax code is rejected with a message, and nothing is saved or
            // reloaded.
            if (string.IsNullOrEmpty(RigoST2Corrente.CodiceTributo))
            {
                MessageBox.Show("Impostare il codice tributo");
                return;
            }
            provider.AggiornaRigoST2(RigoST2Corrente);
            ricaricadatist2();
        }
        /// <summary>
        /// Only rows already stored (Id not 0) can be deleted; a new unsaved row cannot.
        /// </summary>
        public bool AbilitaCancellaRigoST2()
        {
            if (RigoST2Corrente == null)
                return false;
            return RigoST2Corrente.Id != 0;
        }
        public void CancellaRigoST2()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaRigoST2(RigoST2Corrente);
                ricaricadatist2();
            }
        }
        /// <summary>
        /// Order here is renumber, reload, then clear the selection and leave edit mode. Saving and
        /// deleting both end in this method, so progressives stay contiguous after either.
        /// </summary>
        private void ricaricadatist2()
        {
            provider.RiordinaProgressiviST2(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoST2();
            RigoST2Corrente = null;
            ModificaST = false;
        }
        #endregion
        ////////////////////    end Quadro ST2    /////////////////////
        //++++++++++++++++++   Quadro SV
        #region Quadro SV 
        public void MostraSV()
        {
            // Same flow as MostraST2 but for SV: with AnnoRedditi 2020 it looks for
            // DichiarazioniAnnuali.Anno2021.UCQuadroSV.
            int anno = AnnoRedditi + 1;
            if (!esistemodello("SV", anno))
                return;
            AnnoModello = anno;
            EsciQuadroSVCommand = new DelegateCommand(o => esciquadri(),
                                                    o => true);
            NuovoRigoSVCommand = new DelegateCommand(o => NuovoRigoSV(),
                                                    o => true);
            AggiornaRigoSVCommand = new DelegateCommand(o => AggiornaRigoSV(),
                                                    o => AbilitaAggiornaRigoSV());
            CancellaRigoSVCommand = new DelegateCommand(o => CancellaRigoSV(),
                                                    o => AbilitaCancellaRigoSV());
            RinumeraRigoSVCommand = new DelegateCommand(o => RinumeraRigoSV(),
                                                    o => AbilitaDateSV());
            DateSVCommand = new DelegateCommand(o => DateSV(),
                                                    o => AbilitaDateSV());


            // The top of ListaUC must be a UCModelloSVGestione for the control to be attached to
            // its grid.
            UCModelloSVGestione modello = ListaUC.Peek() as UCModelloSVGestione;
            string uc = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroSV";
            UserControl quadro = creaElemento(uc) as UserControl;
            QuadroAttivo = quadro;
            QuadroAttivo.GetType().GetProperty("model").SetValue(QuadroAttivo, this);
            modello.grigliamodello.Children.Add(QuadroAttivo);
            CaricaElencoSV();
            // The SV section also uses the shared ModificaST flag.
            ModificaST = false;
        }
        public bool AbilitaDateSV()
        {
            if (RighiSV == null)
                return false;
            return RighiSV.Count > 0;
        }
        /// <summary>
        /// Yes passes a null id, which covers all companies; No passes the current company's id.
        /// The SV list is then reloaded.
        /// </summary>
        public void DateSV()
        {
            int? id = null;
            MessageBoxResult isalltrue = MessageBox.Show("Tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (isalltrue == MessageBoxResult.No)
                id = AziendaCorrente.Id;
            provider.DateStandard("SV", id, AnnoRedditi);
            CaricaElencoSV();
        }
        /// <summary>
        /// Renumbers stored SV progressives without reloading RighiSV.
        /// </summary>
        public void RinumeraRigoSV()
        {
            provider.RiordinaProgressiviSV(AziendaCorrente.Id, AnnoRedditi);
        }
        public void CaricaElencoSV()
        {
            if (AziendaCorrente != null)
                RighiSV = provider.GetElencoSV(AziendaCorrente.Id, AnnoRedditi);
        }
        /// <summary>
        /// A new SV row is tied to the current company (cast to short) and year, with Id 0 until
        /// saved.
        /// </summary>
        public void NuovoRigoSV()
        {
            ModificaST = true;
            RigoSVCorrente = new Quadrosv();
            RigoSVCorrente.IdAzienda = (short)AziendaCorrente.Id;
            RigoSVCorrente.Anno = AnnoRedditi;
            daifocus();
        }
        bool AbilitaAggiornaRigoSV()
        {
            return RigoSVCorrente != null;
        }
        /// <summary>
        /// Rejects a row without a tax code, just as ST2 does. Otherwise it saves and then
        /// renumbers and reloads through ricaricadatisv.
        /// </summary>
        public void AggiornaRigoSV()
        {
            if (string.IsNullOrEmpty(RigoSVCorrente.CodiceTributo))
            {
                MessageBox.Show("Impostare il codice tributo");
                return;
            }
            provider.AggiornaRigoSV(RigoSVCorrente);
            ricaricadatisv();
        }
        /// <summary>
        /// Delete is available only for stored SV rows (Id not 0).
        /// </summary>
        public bool AbilitaCancellaRigoSV()
        {
            if (RigoSVCorrente == null)
                return false;
            return RigoSVCorrente.Id != 0;
        }
        public void CancellaRigoSV()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaRigoSV(RigoSVCorrente);
                ricaricadatisv();
            }
        }
        private void ricaricadatisv()
        {
            // Unlike ricaricadatist2, the selection is cleared before renumbering and reloading.
            RigoSVCorrente = null;
            provider.RiordinaProgressiviSV(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoSV();
            ModificaST = false;
        }
        #endregion
        ////////////////////    end Quadro SV    /////////////////////
        //////////////////SX*************************


        #region SX
        public void MostraSX()
        {
            // SX has a header with detail rows, so its commands cover both the whole section and
            // single rows.
            int anno = AnnoRedditi + 1;
            if (!esistemodello("SX", anno))
                return;
            AnnoModello = anno;
            EsciQuadroSXCommand = new DelegateCommand(o => esciquadri(),
                                                    o => true);
            AggiornaQuadroSXCommand = new DelegateCommand(o => AggiornaQuadroSX(),
                                                    o => AbilitaAggiornaQuadroSX());
            CancellaQuadroSXCommand = new DelegateCommand(o => CancellaQuadroSX(),
                                                    o => AbilitaCancellaQuadroSX());
            NuovoRigoSXCommand = new DelegateCommand(o => NuovoRigoSX(),
                                                    o => true);
            AggiornaRigoSXCommand = new DelegateCommand(o => AggiornaRigoSX(),
                                                    o => AbilitaAggiornaRigoSX());
            CancellaRigoSXCommand = new DelegateCommand(o => CancellaRigoSX(),
                                                    o => AbilitaCancellaRigoSX());
            // The top of ListaUC must be a UCModelloSXGestione; its svmodello content is replaced
            // by the new control.
            UCModelloSXGestione modello = ListaUC.Peek() as UCModelloSXGestione;
            string uc = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroSX";
            UserControl quadro = creaElemento(uc) as UserControl;
            QuadroAttivo = quadro;
            QuadroAttivo.GetType().GetProperty("model").SetValue(QuadroAttivo, this);
            modello.svmodello.Content = QuadroAttivo;
            CaricaElencoSX();
            ModificaST = false;
        }
        #endregion
        /// <summary>
        /// Loads the SX header for the current company and year. If none is stored, it creates an
        /// unsaved header (Id 0) with an empty row list, so RighiSX is never null after a load.
        /// </summary>
        public void CaricaElencoSX()
        {
            if (AziendaCorrente == null)
                return;
            QuadroSXCorrente = provider.GetQuadroSX(AziendaCorrente.Id, AnnoRedditi);
            
            if (QuadroSXCorrente==null)
            {
                QuadroSXCorrente = new Testatasx();
                QuadroSXCorrente.IdAzienda = (short)AziendaCorrente.Id;
                QuadroSXCorrente.Anno = AnnoRedditi;
                RighiSX = new ObservableCollection<Dettagliosx>();
            }
            else
                RighiSX = provider.GetRighiSX(QuadroSXCorrente.Id);
            // Any row selection from a previous load is dropped.
            RigoSXCorrente = null;
        }
        bool AbilitaAggiornaQuadroSX()
        {
            return QuadroSXCorrente != null;
        }
        /// <summary>
        /// Before 2016 (for example AnnoRedditi 2015) totals are recomputed, and RicalcolaTotaliSX
        /// also saves. From 2016 the header is saved exactly as edited.
        /// </summary>
        public void AggiornaQuadroSX()
        {
            if (AnnoRedditi < 2016)
                RicalcolaTotaliSX();
            else
                provider.AggiornaQuadroSX(QuadroSXCorrente);
        }
        /// <summary>
        /// Each row-004 column is the sum of that column over all detail rows plus the same column
        /// of rows 005 and 006. For example, detail Colonna2 values 100 and 50 with SX005002 20 and
        /// SX006002 30 give SX004002 200.
        /// </summary>
        public void RicalcolaTotaliSX()
        {
            if (QuadroSXCorrente == null)
                return;
            QuadroSXCorrente.SX004002 = RighiSX.Sum(x => x.Colonna2) + QuadroSXCorrente.SX005002.ToDecimal() + QuadroSXCorrente.SX006002.ToDecimal();
            QuadroSXCorrente.SX004003 = RighiSX.Sum(x => x.Colonna3) + QuadroSXCorrente.SX005003.ToDecimal() + QuadroSXCorrente.SX006003.ToDecimal();
            QuadroSXCorrente.SX004004 = RighiSX.Sum(x => x.Colonna4) + QuadroSXCorrente.SX005004.ToDecimal() + QuadroSXCorrente.SX006004.ToDecimal();
            QuadroSXCorrente.SX004005 = RighiSX.Sum(x => x.Colonna5) + QuadroSXCorrente.SX005005.ToDecimal() + QuadroSXCorrente.SX006005.ToDecimal();
            QuadroSXCorrente.SX004006 = RighiSX.Sum(x => x.Colonna6) + QuadroSXCorrente.SX005006.ToDecimal() + QuadroSXCorrente.SX006006.ToDecimal();
            QuadroSXCorrente.SX004007 = RighiSX.Sum(x => x.Colonna7) + QuadroSXCorrente.SX005007.ToDecimal() + QuadroSXCorrente.SX006007.ToDecimal();

            // A total of zero is stored as null, so a column with no amounts leaves its row-004
            // field empty instead of showing 0.
            if (QuadroSXCorrente.SX004002 == 0)
                QuadroSXCorrente.SX004002 = null;
            if (QuadroSXCorrente.SX004003==0)
                QuadroSXCorrente.SX004003 = null;
            if (QuadroSXCorrente.SX004004 == 0)
                QuadroSXCorrente.SX004004 = null;
            if (QuadroSXCorrente.SX004005 == 0)
                QuadroSXCorrente.SX004005 = null;
            if (QuadroSXCorrente.SX004006 == 0)
                QuadroSXCorrente.SX004006 = null;
            if (QuadroSXCorrente.SX004007 == 0)
                QuadroSXCorrente.SX004007 = null;

            // The header is saved on every recalculation, including calls from row save and row
            // delete.
            provider.AggiornaQuadroSX(QuadroSXCorrente);
        }
        public bool AbilitaCancellaQuadroSX()
        {
            if (QuadroSXCorrente == null)
                return false;
            return QuadroSXCorrente.Id != 0;
        }
        /// <summary>
        /// Deletes the whole SX section by header Id and then leaves the section instead of
        /// reloading it.
        /// </summary>
        public void CancellaQuadroSX()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaQuadroSX(QuadroSXCorrente.Id);
                esciquadri();
            }
        }
        public void NuovoRigoSX()
        {
            // The header is saved first, and the new row is then linked to QuadroSXCorrente.Id.
            // The row therefore depends on the header having an Id after that save.
            provider.AggiornaQuadroSX(QuadroSXCorrente);
            ModificaST = true;
            RigoSXCorrente = new Dettagliosx();
            RigoSXCorrente.IdTestata = QuadroSXCorrente.Id;
            daifocus();
        }
        /// <summary>
        /// A row can be saved only once Colonna1 contains text.
        /// </summary>
        bool AbilitaAggiornaRigoSX()
        {
            if (RigoSXCorrente == null)
                return false;
            return !string.IsNullOrEmpty(RigoSXCorrente.Colonna1);
        }
        /// <summary>
        /// Saves the row, leaves edit mode, and reloads the rows from the stored header. It then
        /// recalculates, which rewrites the row-004 totals and saves the header again.
        /// </summary>
        public void AggiornaRigoSX()
        {
            provider.AggiornaRigoSX(RigoSXCorrente);
            RigoSXCorrente = null;
            ModificaST = false;
            RighiSX = provider.GetRighiSX(QuadroSXCorrente.Id);
            RicalcolaTotaliSX();

        }
        public bool AbilitaCancellaRigoSX()
        {
            if (RigoSXCorrente == null)
                return false;
            return RigoSXCorrente.Id != 0;
        }
        /// <summary>
        /// After deleting, the rows are reloaded and the totals recalculated, so row 004 no longer
        /// counts the deleted row.
        /// </summary>
        public void CancellaRigoSX()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaRigoSX(RigoSXCorrente.Id);
                RigoSXCorrente = null;
                RighiSX = provider.GetRighiSX(QuadroSXCorrente.Id);
                RicalcolaTotaliSX();
            }
        }
        //////////////////SX*************************
        //////////////////SS*************************
        public void MostraSS()
        {
            // SS shows one page at a time and moves through pages by progressive instead of
            // editing a list.
            int anno = AnnoRedditi + 1;
            if (!esistemodello("SS", anno))
                return;
            AnnoModello = anno;
            EsciQuadroSSCommand = new DelegateCommand(o => esciquadri(),
                                                     o => true);
            AggiornaQuadroSSCommand = new DelegateCommand(o => AggiornaQuadroSS(),
                                                    o => AbilitaAggiornaSS());
            PrecedenteSSCommand = new DelegateCommand(o => PrecedenteSS(),
                                                    o => AbilitaPrecedenteSS());
            SuccessivoSSCommand = new DelegateCommand(o => SuccessivoSS(),
                                                    o => AbilitaSuccessivoSS());

            // The top of ListaUC must be a UCModelloSSGestione to receive the control in
            // svmodello.
            UCModelloSSGestione modello = ListaUC.Peek() as UCModelloSSGestione;
            string uc = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroSS";
            UserControl quadro = creaElemento(uc) as UserControl;
            QuadroAttivo = quadro;
            QuadroAttivo.GetType().GetProperty("model").SetValue(QuadroAttivo, this);
            modello.svmodello.Content =QuadroAttivo;
            CaricaSS();
            ModificaST = false;
        }
        /// <summary>
        /// Next is enabled only with at least two pages and a current Progressivo below the page
        /// count. With three pages, Progressivo 2 allows moving on and 3 does not.
        /// </summary>
        public bool AbilitaSuccessivoSS()
        {
            if (QuadriSS == null || QuadriSS.Count < 2)
                return false;
            return QuadroSSCorrente.Progressivo < QuadriSS.Count;
        }
        public void SuccessivoSS()
        {
            int i = QuadroSSCorrente.Progressivo + 1;
            // First throws InvalidOperationException if no page has that progressive, so
            // progressives must run from 1 to the page count without gaps.
            QuadroSSCorrente = QuadriSS.First(x => x.Progressivo == i);
        }
        public bool AbilitaPrecedenteSS()
        {
            if (QuadriSS == null || QuadriSS.Count < 2)
                return false;
            // Previous is enabled only with at least two pages and when the current page is not
            // number 1.
            return QuadroSSCorrente.Progressivo > 1;
        }
        public void PrecedenteSS()
        {
            int i = QuadroSSCorrente.Progressivo - 1;
            QuadroSSCorrente = QuadriSS.First(x => x.Progressivo == i);
        }

        /// <summary>
        /// Only pages that already exist (Id not 0) can be saved.
        /// </summary>
        public bool AbilitaAggiornaSS()
        {
            if (QuadroSSCorrente == null)
                return false;
            return QuadroSSCorrente.Id != 0;
        }
        public void AggiornaQuadroSS()
        {
            provider.AggiornaQuadroSS(QuadroSSCorrente);
        }
        public void CaricaSS()
        {
            // The current company must be set; the first page in the provider's order becomes
            // current.
            QuadriSS = provider.GetQuadriSS(AziendaCorrente.Id, AnnoRedditi);
            // When there are no SS pages, an unsaved instance is shown instead. Because bridator Id is
            // 0, AbilitaAggiornaSS keeps saving disabled.
            if (QuadriSS.Count == 0)
                QuadroSSCorrente = new Quadross();
            else
                QuadroSSCorrente = QuadriSS.First();

            
        }

        //////////////////////////Quadro SY***********************************
        #region Quadro SY

        public void MostraSY()
        {
            // Same entry flow for SY: with AnnoRedditi 2020 it looks for
            // DichiarazioniAnnuali.Anno2021.UCQuadroSY.
            int anno = AnnoRedditi + 1;
            if (!esistemodello("SY", anno))
                return;
            AnnoModello = anno;
            EsciQuadroSYCommand = new DelegateCommand(o => esciquadri(),
                                                    o => true);
            AggiornaQuadroSYCommand = new DelegateCommand(o => AggiornaQuadroSY(),
                                                    o => AbilitaAggiornaQuadroSY());
            CancellaQuadroSYCommand = new DelegateCommand(o => CancellaQuadroSY(),
                                                    o => AbilitaCancellaQuadroSY());
            // Page navigation uses AbilitaRigoSYPrecedente and AbilitaRigoSYSuccessivo, which read
            // TotQuadriSY loaded by CaricaQuadroSY.
            RigoPrecedenteSYCommand = new DelegateCommand(o => RigoPrecedenteSY(),
                                                    o => AbilitaRigoSYPrecedente());
            RigoSuccessivoSYCommand = new DelegateCommand(o => RigoSuccessivoSY(),
                                                    o => AbilitaRigoSYSuccessivo());
            NuovoRigoSYCommand = new DelegateCommand(o => NuovoRigoSY(),
                                                    o => AbilitaNuovoRigoSY());
            // A foreign SY entry can always be added; save and delete for foreign entries depend
            // on QuadroSyEsteroCorrente.
            NuovoSyEsteroCommand = new DelegateCommand(o => InsertSyEstero(),
                                                     o => true);
            AggiornaSyEsteroCommand = new DelegateCommand(o => AggiornaSyEstero(),
                                                     o => AbilitaAggiornaSyEstero());
            CancellaSyEsteroCommand = new DelegateCommand(o => CancellaSyEstero(),
                                                     o => AbilitaCancellaQuadroSYEstero());
            // The top of ListaUC must be a UCModelloSYGestione; the control replaces
            // svmodello.Content.
            UCModelloSYGestione modello = ListaUC.Peek() as UCModelloSYGestione;
            string uc = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroSY";
            UserControl quadro = creaElemento(uc) as UserControl;
            QuadroAttivo = quadro;
            QuadroAttivo.GetType().GetProperty("model").SetValue(QuadroAttivo, this);
            modello.svmodello.Content = QuadroAttivo;
            CaricaQuadroSY();
        }
        /// <summary>
        /// Loads the current SY page, the page count used by the navigation predicates, and the
        /// foreign-data list, then clears NuovoSyEstero.
        /// </summary>
        public void CaricaQuadroSY()
        {
            QuadroSYCorrente = provider.GetQuadroSY(AziendaCorrente.Id, AnnoRedditi);
            TotQuadriSY = provider.GetTotQuadriSY(AziendaCorrente.Id, AnnoRedditi);
            DatiSyEsteri = provider.GetDatiSYEsteri(AziendaCorrente.Id, AnnoRedditi);
            NuovoSyEstero = false;
        }
        public bool AbilitaAggiornaQuadroSY()
        {
            return QuadroSYCorrente != null;
        }
        public bool AbilitaAggiornaSyEstero()
        {
            return QuadroSyEsteroCorrente != null;
        }
        /// <summary>
        /// After saving, everything is reloaded, so QuadroSYCorrente and TotQuadriSY reflect what
        /// the provider holds.
        /// </summary>
        public void AggiornaQuadroSY()
        {
            provider.AggiornaQuadroSY(QuadroSYCorrente);
            CaricaQuadroSY();
        }
        /// <summary>
        /// The foreign entry is saved, its selection cleared, and the whole SY data reloaded so
        /// DatiSyEsteri includes the change.
        /// </summary>
        public void AggiornaSyEstero()
        {
            provider.AgggiornaQuadroSYEstero(QuadroSyEsteroCorrente);
            QuadroSyEsteroCorrente = null;
            CaricaQuadroSY();
        }
        /// <summary>
        /// Deleting an SY page requires a stored page (Id not 0).
        /// </summary>
        public bool AbilitaCancellaQuadroSY()
        {
            if (QuadroSYCorrente == null)
                return false;
            return QuadroSYCorrente.Id != 0;
        }
        public bool AbilitaCancellaQuadroSYEstero()
        {
            if (QuadroSyEsteroCorrente == null)
                return false;
            return QuadroSyEsteroCorrente.Id != 0;
        }
        public void CancellaQuadroSY()
        {
            if (Varie.ConfermaCancellazione())
            {
                // After the delete, the remaining SY pages of the company and year (from the
                // fields aziendacorrente and annoredditi) are renumbered, keeping progressives
                // contiguous for navigation. The method then leaves the section.
                provider.CancellaQuadroSY(QuadroSYCorrente.Id);
                provider.RinumeraProgressiviSY(aziendacorrente.Id, annoredditi);
                esciquadri();
            }
        }
        public void CancellaSyEstero()
        {
            if (Varie.ConfermaCancellazione())
            {
                // Deletes the foreign entry and renumbers the remaining ones. Unlike the page
                // delete, it stays in the section and reloads the SY data.
                provider.CancellaQuadroSYEstero(QuadroSyEsteroCorrente.Id);
                provider.RinumeraProgressiviSYEstero(aziendacorrente.Id, annoredditi);
                CaricaQuadroSY();
            }
        }
        #endregion
        ////////////////////////// end Quadro SY***********************************
    }
}
