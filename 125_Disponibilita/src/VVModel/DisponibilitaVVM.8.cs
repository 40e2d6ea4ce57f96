/*
 * Builds the availability grid's per-room-type column and prints either the calendar or a report
 * of rooms sold by room type. NuovaDisponibilitaTipologia turns a day's DisponibilitaTipologie
 * entries into a stack of bordered count cells, each with a context menu. Stampa chooses the print
 * path from TipoVisualizzazione. StampaDisponibilitaVenduto flattens ListaTipologieVenduto into
 * StampaVenduto rows, adds a grand total and cross-type subtotals, then shows the report dialog.
 * The remaining members forward event data and filter reservations by channel or by the current
 * contract.
 */
using Controlli;
using Disponibilita.ControlliDisponibilita;
using Disponibilita.CU;
using Disponibilita.DataAccess;
using Disponibilita.Model;
using LibreriaHotel.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Libreria.GestioneTabelle;
using Disponibilita.UserControls;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM: Libreria.ZENRELORModel
    {
        #region Nuova Disponibilita Tipologia
        /// <summary>
        /// Produces one cell per room type with Tipo "C" and a non-empty description, so the stack
        /// lines up with the other columns built the same way. When TipologiaCorrente is null every
        /// such type gets a cell; otherwise only that one does.
        /// </summary>
        public StackPanel NuovaDisponibilitaTipologia(ObservableCollection<DisponibilitaTipologie> dispontipologia)
        {
            StackPanel stack = new StackPanel();
            stack.Width = LarghezzaCoefficiente;

            foreach (var tipologia in ListaTipologie.Where(x => x.Tipo == "C"))
            {
                if (TipologiaCorrente == null || TipologiaCorrente.Id == tipologia.Id)
                {
                    if (!string.IsNullOrEmpty(tipologia.Descrizione))
                    {
                        Border brdtipologia = new Border();
                        brdtipologia.BorderThickness = new Thickness(1);
                        brdtipologia.BorderBrush = Brushes.LightGray;
                        brdtipologia.Background = Brushes.White;
                        brdtipologia.Height = AltezzaCoefficiente;

                        Controlli.TextBlock tb = new Controlli.TextBlock();
                        // Only the first entry for a type is used, and a type with no entry shows
                        // 0.
                        var disp = dispontipologia.FirstOrDefault(x => x.Tipologia != null && x.Tipologia.Id == tipologia.Id);
                        int conto = disp != null ? disp.NumeroCamere : 0;
                        tb.Text = conto.ToString();
                        tb.HorizontalAlignment = HorizontalAlignment.Right;
                        // A negative count, such as -2, is drawn in red instead of black.
                        tb.Foreground = conto >= 0 ? Brushes.Black : Brushes.Red;
                        tb.Background = Brushes.White;
                        tb.Height = AltezzaCoefficiente;

                        brdtipologia.Width = LarghezzaCoefficiente;
                        brdtipologia.Child = tb;
                        stack.Children.Add(brdtipologia);

                        // The menu is attached only when an entry exists, because it needs that
                        // entry's date.
                        if (disp != null)
                            brdtipologia.ContextMenu = nuovomenupopup(disp.Data, tipologia.Id);
                    }
                }
            }
            return stack;
        }
        /// <summary>
        /// This reuses the date-only menu and adds the room type to the filtrodettagli stored in
        /// bridator Tag. It depends on that Tag always being a filtrodettagli, since the cast is not
        /// checked before use.
        /// </summary>
        private ContextMenu nuovomenupopup(DateTime data, int idtipologia)
        {
            ContextMenu menuPopup = nuovomenupopup(data);
            filtrodettagli dett = (menuPopup.Tag as filtrodettagli);
            dett.IdTipologia = idtipologia;
            return menuPopup;
        }
        #endregion

        internal void Stampa()
        {
            // Id 5 selects the sold report; any other view prints the calendar user control as it
            // is.
            if (TipoVisualizzazione.Id != 5)
                ElsatixXPS.StampaUC(this.uccalendario, true);
            else
                StampaDisponibilitaVenduto();
        }

        private void StampaDisponibilitaVenduto()
        {
            // With no sold data the method returns without opening any dialog.
            if (ListaTipologieVenduto == null)
                return;

            // Rows are flat and typed by which fields are filled: type rows, indented detail rows,
            // one grand total row, then subtotal detail rows.
            var myDataSource = new ObservableCollection<StampaVenduto>();

            int totaleventuto = 0;
            int totalequotidianovenduto = 0;
            int totaleDispo = 0;
            int totalequotidianoDispo = 0;
            foreach (var item in ListaTipologieVenduto)
            {
                StampaVenduto riga = new StampaVenduto();
                riga.CodiceTipologia = item.CodiceTipologia;
                riga.DescrizioneTipologia = item.DescrizioneTipologia;
                riga.Quantita = item.Quantita;

                var tipologia = ListaTipologie.FirstOrDefault(x => x.Id == item.IdTipologia);
                // Types marked for overbooking, and types missing from ListaTipologie, are still
                // listed but are left out of the grand total's quantities.
                if (tipologia != null && tipologia.swOverbooking != true)
                {
                    totaleventuto += item.Quantita;
                    totaleDispo += item.QuantitaPrecedente;
                }
                // Occupancy uses only the first detail of Processes, and the Quantita check avoids
                // dividing by zero. For example, 7 current out of 20 gives 700 / 20m = 35; the
                // decimal cast keeps fractions, so 7 out of 30 gives 23.33….
                if (item.Processes.Count() > 0 && item.Quantita != 0)
                {
                    var dato = item.Processes[0];
                    int quantitaselezionata = dato.QuantitaCorrente;
                    totalequotidianovenduto += quantitaselezionata;
                    // The result is written back onto the source item, so if this branch is
                    // skipped the row takes whatever Occupazione the item already held.
                    item.Occupazione = quantitaselezionata * 100 / (decimal)item.Quantita;
                    riga.QuantitaCorrente = dato.QuantitaCorrente;
                    riga.QuantitaPrecedente = dato.QuantitaPrecedente;
                }
                // Same calculation for the earlier quantity, guarded against a zero
                // QuantitaPrecedente.
                if (item.Processes.Count() > 0 && item.QuantitaPrecedente != 0)
                {
                    var dato = item.Processes[0];
                    int quantitaprecedente = dato.QuantitaPrecedente;
                    totalequotidianoDispo += quantitaprecedente;
                    item.OccupazionePrecedente = quantitaprecedente * 100 / (decimal)item.QuantitaPrecedente;
                }
                riga.Occupazione = item.Occupazione;
                riga.OccupazionePrecedente = item.OccupazionePrecedente;
                myDataSource.Add(riga);
                // Each room-type row is followed by bridator level 1 channels, each indented and
                // followed by bridator level 2 subjects. The report relies on this row order, since it
                // carries no grouping keys.
                foreach (var itemd1 in item.Processes.Where(x => x.Livello == 1))
                {
                    riga = new StampaVenduto();
                    riga.DescrizioneSoggetto = "   - " + itemd1.DescrizioneSoggetto;
                    riga.QuantitaCorrente = itemd1.QuantitaCorrente;
                    riga.QuantitaPrecedente = itemd1.QuantitaPrecedente;
                    myDataSource.Add(riga);
                    // adesso si cerca la quota 2 nello stesso canale di livello 1
                    foreach (var itemd2 in item.Processes.Where(x => x.Livello == 2 && x.IdCanale == itemd1.IdCanale))
                    {
                        riga = new StampaVenduto();
                        riga.DescrizioneSoggetto = "      - " + itemd2.DescrizioneSoggetto;
                        riga.QuantitaCorrente = itemd2.QuantitaCorrente;
                        riga.QuantitaPrecedente = itemd2.QuantitaPrecedente;
                        myDataSource.Add(riga);

                    }
                }
            }

            // Zero totals give 0% instead of throwing. For example, 20 sold today out of a total
            // of 50 gives 40.
            decimal totaleperc = totaleventuto == 0 ? 0 : totalequotidianovenduto * 100 / (decimal)totaleventuto;
            decimal totalepercdispo = totaleDispo == 0 ? 0 : totalequotidianoDispo * 100 / (decimal)totaleDispo;
            StampaVenduto nuovoelemento = new StampaVenduto();
            nuovoelemento.DescrizioneTipologia = "TOTALE COMPLESSIVO";
            nuovoelemento.Quantita = totaleventuto;
            nuovoelemento.Occupazione = totaleperc;
            nuovoelemento.OccupazionePrecedente = totalepercdispo;
            myDataSource.Add(nuovoelemento);

            //Sotto totali per tipologia
            DatoVenduto tutteletipologie = new DatoVenduto();
            // Merges the details of every room type, keyed by level, channel and subject, so that
            // identical keys from different types add up into one entry.
            foreach (var tipologia in ListaTipologieVenduto)
            {
                foreach (var dettaglio in tipologia.Processes)
                {
                    var subtotale = tutteletipologie.Processes.FirstOrDefault(x => x.Livello == dettaglio.Livello && x.IdCanale == dettaglio.IdCanale
                        && x.IdSoggetto == dettaglio.IdSoggetto);
                    // The first occurrence of a key supplies its description, and entries keep the
                    // order in which keys first appear.
                    if (subtotale == null)
                    {
                        subtotale = new DatoVendutoDettaglio();
                        subtotale.Livello = dettaglio.Livello;
                        subtotale.IdCanale = dettaglio.IdCanale;
                        subtotale.IdSoggetto = dettaglio.IdSoggetto;
                        subtotale.DescrizioneSoggetto = dettaglio.DescrizioneSoggetto;
                        tutteletipologie.Processes.Add(subtotale);
                    }
                    subtotale.QuantitaCorrente += dettaglio.QuantitaCorrente;
                    subtotale.QuantitaPrecedente += dettaglio.QuantitaPrecedente;
                }
            }
            // Subtotals use the same indented channel and subject layout as the per-type rows and
            // follow the grand total row directly.
            foreach (var itemd1 in tutteletipologie.Processes.Where(x => x.Livello == 1))
            {
                var riga = new StampaVenduto();
                riga.DescrizioneSoggetto = "   - " + itemd1.DescrizioneSoggetto;
                riga.QuantitaCorrente = itemd1.QuantitaCorrente;
                riga.QuantitaPrecedente = itemd1.QuantitaPrecedente;
                myDataSource.Add(riga);
                // adesso si cerca la quota 2 nello stesso canale di livello 1
                foreach (var itemd2 in tutteletipologie.Processes.Where(x => x.Livello == 2 && x.IdCanale == itemd1.IdCanale))
                {
                    riga = new StampaVenduto();
                    riga.DescrizioneSoggetto = "      - " + itemd2.DescrizioneSoggetto;
                    riga.QuantitaCorrente = itemd2.QuantitaCorrente;
                    riga.QuantitaPrecedente = itemd2.QuantitaPrecedente;
                    myDataSource.Add(riga);

                }
            }


            // These parameters are passed to the report by name to fill its two heading lines.
            var list1 = new System.Collections.Generic.List<ParametriReport>();
            var par1 = new ParametriReport();
            par1.Nome = "Intestazione1";
            par1.Valore = "Struttura ricettiva " + StrutturaCorrente.Descrizione;
            list1.Add(par1);
            par1 = new ParametriReport();
            par1.Nome = "Intestazione2";
            par1.Valore = "Stampa venduto per tipologia dal " + DataInizioVenduto.ToShortDateString() + " al " + DataFineVenduto.ToShortDateString();
            // The reference date is added to the heading only when one is set.
            if (DataRiferimentoVenduto.HasValue)
                par1.Valore += " alla data " + DataRiferimentoVenduto.Value.ToShortDateString();
            list1.Add(par1);

            ElsatixRepo vis = new ElsatixRepo("Disponibilita", myDataSource, "StampaVenduto.rdlc", list1);
            // ShowDialog is modal, so printing returns only after the report window closes.
            vis.ShowDialog();
        }
        public ObservableCollection<DatiEventi> GetDatiEventi(DateTime datainizio)
        {
            // Passes the start date straight to the data provider and returns its collection
            // unchanged.
            return provider.GetDatiEventi(datainizio);

        }

        /// <summary>
        /// Keeps reservations that have no contract, and those whose channel matches one of the
        /// three channel ids held in DatiGenerali.
        /// </summary>
        private bool filtroCanali(DatoPrenotazione x)
        {
            return (x.IdContratto == null
                || x.IdCanale == DatiGenerali.IdCanalePortali
                || x.IdCanale == DatiGenerali.IdCanaleBookingEngine
                || x.IdCanale == DatiGenerali.IdCanale);
        }
        /// <summary>
        /// Keeps only reservations under the current contract, so ContrattoCorrente must be set
        /// before this filter runs.
        /// </summary>
        private bool filtromeseContratto(DatoPrenotazione x)
        {
            return (x.IdContratto == ContrattoCorrente.Id);
        }
    }
}
