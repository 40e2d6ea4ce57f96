using GestioneAnagrafica.Model;
using Accise.Model;
using Accise.DataAccess;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using Microsoft.Win32;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Windows.Threading;
using System.Windows.Interop;
using System.Windows.Controls;
using LibreriaMagazzino.Model;

using Libreria;
using Main;
using System.Data;
using GestioneAnagrafica;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {

        #region stampa

        /// <summary>
        /// Runs on a background worker: reads movements for the chosen period and type, filters
        /// them, and builds ListaCapacita (up to 12 capacity columns) and ListaStampaDocumenti (one
        /// row per date/number/grade) for the report.
        /// </summary>
        private void StampaMovimenti(object? sender, DoWorkEventArgs e)
        {
            // Used only as the threshold 1 for the sale coefficient; a coefficient above 1
            // multiplies the quantity.
            Int32 conta = 1;
            var lm = new ObservableCollection<MovimentiStampe>();
            lm = provider.LeggiMovimenti(StampaDataDal,StampaDataAl,StampaTipo);
            var ld = new ObservableCollection<ListaDocumenti>();
            ListaCapacita = new ObservableCollection<decimal?>();
            int totaliCntCapacita = 0;
            foreach (var item in lm)
            {
                bool sw = true;
                // "T" keeps every row; "E" keeps only rows whose VAT code equals the excise
                // exemption code; "N" keeps only the others. With no exemption code configured,
                // both "E" and "N" drop every row.
                switch (StampaEsenzioneIva)
                {
                    case "T":
                        break;
                    case "E":
                        if (string.IsNullOrEmpty(DGMagazzino.CodiceIvaEsenzioneAccise) || item.EsenzioneIVA != DGMagazzino.CodiceIvaEsenzioneAccise) sw=false;
                        break;
                    case "N":
                        if (string.IsNullOrEmpty(DGMagazzino.CodiceIvaEsenzioneAccise) || item.EsenzioneIVA == DGMagazzino.CodiceIvaEsenzioneAccise) sw=false;
                        break;
                }
                // "T" keeps every row; "I" keeps only rows with Igp true; "N" drops rows with Igp
                // true, so a null Igp counts as not protected.
                switch (StampaIgp)
                {
                    case "T":
                        break; 
                    case "I":
                        if (item.Igp==null || item.Igp == false) sw=false;
                        break;
                    case "N":
                        if (item.Igp == true) sw=false;
                        break;
                }
                if (sw) 
                {
                    // First pass: totals are keyed by document date, document number, capacity and
                    // first grade.
                    var dx = ld.FirstOrDefault(x => x.DataDocumento == item.DataDocumento && x.NumeroDocumento == item.NumeroDocumento && x.Capacita == item.Capacita && x.Grado == item.Grado01);
                    if (dx == null)
                    {
                        dx = new ListaDocumenti();
                        dx.DataDocumento = item.DataDocumento;
                        dx.NumeroDocumento = item.NumeroDocumento;
                        dx.Capacita = item.Capacita;
                        dx.Grado = item.Grado01;
                        ld.Add(dx);
                    }
                    decimal? qta = item.Quantita;
                    // Example: quantity 10 with coefficient 6 adds 60; a coefficient of 1, below 1
                    // or null leaves 10.
                    if (item.CoefficienteVendita > Convert.ToDecimal(conta)) qta = (qta * item.CoefficienteVendita);
                    dx.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(dx.Quantita, qta);

                    // cerco se capacità presente in lista NO lo inserisco
                    var result = ListaCapacita.FirstOrDefault(x=> x == item.Capacita);
                    // Each distinct capacity takes one report column; totaliCntCapacita counts
                    // them to know how many blank slots to pad.
                    if (result == null)
                    {
                        ListaCapacita.Add(item.Capacita);
                        totaliCntCapacita++;
                    }

                    // A movement with a second grade is also counted under that grade, but with
                    // the raw quantity, without the sale coefficient.
                    if (!FunzioniNumeriche.IsNullOrZero(item.Grado02))
                    {
                        dx = ld.FirstOrDefault(x => x.DataDocumento == item.DataDocumento && x.NumeroDocumento == item.NumeroDocumento && x.Capacita == item.Capacita && x.Grado == item.Grado02);
                        if (dx == null)
                        {
                            dx = new ListaDocumenti();
                            dx.DataDocumento = item.DataDocumento;
                            dx.NumeroDocumento = item.NumeroDocumento;
                            dx.Capacita = item.Capacita;
                            dx.Grado = item.Grado02;
                            ld.Add(dx);
                        }
                        dx.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(dx.Quantita, item.Quantita);
                    }
                }
            }
            // riordino per crescente
            ListaCapacita = new ObservableCollection<decimal?>(ListaCapacita.OrderBy(x => x));
            // Riempio le caselle vuote
            for (int i=totaliCntCapacita; i < 12; i++)
                {
                // Pads to exactly 12 columns because the report reads Capacita01 to Capacita12;
                // more than 12 distinct capacities leave the list longer than 12 and the extra
                // columns are never printed.
                ListaCapacita.Add(null);
            }
            ListaStampaDocumenti = new ObservableCollection<ListaStampaDocumenti>();
            // faccio diventare i sottotitoli colonne secondo tabella excel accise
            string numerodocumento;
            DateTime? datadoc;
            // Second pass: each capacity becomes a column, Quantita01 to Quantita12 on
            // ListaStampaDocumenti, so one row holds all capacities for a date/number/grade.
            foreach (var item in ld)
            {
                numerodocumento = item.NumeroDocumento;
                datadoc = item.DataDocumento;
                // For the daily register ("RG") the document number is blanked so documents of the
                // same day merge; with totals "G" the date is blanked too, giving one row per
                // grade for the whole period.
                if (StampaTipo == "RG")
                {                    
                    // se registro giornaliero
                    numerodocumento = string.Empty;
                    if (StampaTotaliRG == "G") datadoc = null;
                }
                var dx = ListaStampaDocumenti.FirstOrDefault(x => x.DataDocumento == datadoc
                    && x.NumeroDocumento == numerodocumento
                    && x.Grado == item.Grado);
                if (dx == null)
                {
                    dx = new ListaStampaDocumenti();
                    dx.DataDocumento = datadoc;
                    dx.NumeroDocumento = numerodocumento;
                    dx.Grado = item.Grado;
                    ListaStampaDocumenti.Add(dx);
                }
                // ciclo per cercare in quale casella mettere la quantità
                int i = 0;
                // The capacity is always present because the first pass added every capacity of
                // ld; the scan stops before the null padding.
                while (ListaCapacita[i] != item.Capacita)
                {
                    i++;
                }
                decimal? qta = null;
                decimal? qta1 = item.Quantita;
                // Daily register with totals "N" converts bottle counts to volume, e.g. 12 bottles
                // of 0.75 give 9.
                if (StampaTipo == "RG" && StampaTotaliRG == "N")qta1 = (qta1 * item.Capacita);
                // The column index picks the property by name, so i = 0 maps to Quantita01;
                // renaming these properties breaks this silently at runtime.
                if (dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).GetValue(dx) != null)qta = Convert.ToDecimal(dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).GetValue(dx).ToString());
                qta = Libreria.FunzioniNumeriche.AggiungiValore(qta, qta1);
                dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).SetValue(dx, qta);
            }

            // Riordino elenco per data numero e grado
            ListaStampaDocumenti = new ObservableCollection<ListaStampaDocumenti>(ListaStampaDocumenti
                .OrderBy(d => d.DataDocumento)
                .ThenBy(n => n.NumeroDocumento)
                .ThenBy(g => g.Grado));
        }

        /// <summary>
        /// Completion handler of the background worker: it builds the report parameters and opens
        /// the report with ListaStampaDocumenti and ListaCapacita.
        /// </summary>
        private void FineStampaMovimenti(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // Rethrowing here raises the worker's exception on the completion thread, so no
                // report is shown.
                throw e.Error;
            }

            var a1 = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            var lparam = new List<ParametriReport>();
            var p = new ParametriReport();
            p.Nome = "RagionprineVaneAzienda";
            p.Valore = AziendaCorrente.RagionprineVane;
            lparam.Add(p);

            var p7 = new ParametriReport();
            p7.Nome = "IndirizzoAzienda";
            p7.Valore = a1.Indirizzo;
            lparam.Add(p7);
            var p8 = new ParametriReport();
            p8.Nome = "LocalitaAzienda";
            p8.Valore = a1.Localita;
            lparam.Add(p8);

            var p12a = new ParametriReport();
            p12a.Nome = "DallaData";
            p12a.Valore = StampaDataDal.ToShortDateString();
            lparam.Add(p12a);

            var p12b = new ParametriReport();
            p12b.Nome = "AllaData";
            p12b.Valore = StampaDataAl.ToShortDateString();
            lparam.Add(p12b);

            var p13 = new ParametriReport();
            p13.Nome = "VisibilitaData";
            // The date column shows for per-document printing and for daily totals "G"; it is
            // hidden only for the daily register with totals "N".
            if (StampaTipo == "DD") p13.Valore="S";
            else
            {
                if (StampaTotaliRG == "N") p13.Valore = "N";
                else p13.Valore = "S";
            }
            lparam.Add(p13);

            var p14 = new ParametriReport();
            p14.Nome = "VisibilitaNumero";
            if (StampaTipo == "DD") p14.Valore = "S";
            else p14.Valore = "N";
            lparam.Add(p14);

            // The 12 capacity headers; padded or zero slots print empty, others with two decimals,
            // e.g. 0.75 as "0.75".
            for (int i = 1; i < 13; i++)
            {
                var px = new ParametriReport();
                px.Nome = "Capacita" + i.ToString("00");
                decimal? qta = ListaCapacita[i - 1];
                if (FunzioniNumeriche.IsNullOrZero(qta)) px.Valore = string.Empty;
                else px.Valore = qta.Value.ToString("#0.00");
                lparam.Add(px);
            }
            var l1a = new ElsatixRepo("Accise", ListaStampaDocumenti, "AcciseDettaglioDocumenti.rdlc", lparam);
            l1a.Show();
        }

        #endregion

        #region contrassegni

        /// <summary>
        /// Starts a new stamp lot with today as load date and cause "901", plus bridator load movement
        /// (type "C") that mirrors the lot's range.
        /// </summary>
        public void NuovoContrassegno()
        {
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.IdSede = SedeCorrente.Id;
            ContrassegnoCorrente.DataCarico = DateTime.Today;
            ContrassegnoCorrente.CausaleCarico = "901";
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            ContrassegnoMovimentoCorrente.TipoRichiesta = "I";
            ContrassegnoMovimentoCorrente.TipoMovimento = "C";
            swContrassegno = true;
            UCAC.txtDataCArico.Focus();
        }
        public void ModificaContrassegno(Contrassegni oggettoselezionato)
        {
            ContrassegnoCorrente = ListaContrasegni.First(x => x.Id == oggettoselezionato.Id);
            // Each lot is expected to have exactly one load movement; First throws if it is
            // missing.
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.TipoMovimento == "C");
            swContrassegno = true;
        }
        public void CancellaContrassegni()
        {
            // Only an already saved lot in edit mode can be deleted.
            if (!swContrassegno || ContrassegnoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione del contrassegno?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaContrassegno(ContrassegnoCorrente);
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
            VisualizzaContrassegni();
        }
        /// <summary>
        /// Saves the lot and then bridator load movement, which copies cause, date and lot range from
        /// the lot, so the two stay aligned.
        /// </summary>
        public void AggiornaContrassegno()
        {
            if (!swContrassegno) return;
            if (string.IsNullOrEmpty(ContrassegnoCorrente.Protocollo) ||
                string.IsNullOrEmpty(ContrassegnoCorrente.Serie) ||
                ContrassegnoCorrente.LottoPartenza == 0 ||
                ContrassegnoCorrente.LottoFinale == 0 ||
                string.IsNullOrEmpty(ContrassegnoCorrente.TipoContrassegno) ||
                string.IsNullOrEmpty(ContrassegnoCorrente.TaglioContrassegno))
            {
                MessageBox.Show("Completare i dati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoCorrente.LottoFinale < ContrassegnoCorrente.LottoPartenza)
            {
                MessageBox.Show("Inserire i lotti correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Rejects a range whose start or end falls inside another lot with the same protocol
            // and series. A new range that fully encloses an existing one is not caught by this
            // test.
            if (ListaContrasegni
                    .Where(x => x.Protocollo == ContrassegnoCorrente.Protocollo
                    && x.Serie == ContrassegnoCorrente.Serie
                    && x.Id != ContrassegnoCorrente.Id
                    && ((ContrassegnoCorrente.LottoPartenza >= x.LottoPartenza && ContrassegnoCorrente.LottoPartenza <= x.LottoFinale)
                    || (ContrassegnoCorrente.LottoFinale >= x.LottoPartenza && ContrassegnoCorrente.LottoFinale <= x.LottoFinale)))
                    .Count() != 0)
            {
                MessageBox.Show("Lotti già esistenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Added to the list before saving so the lot appears at once; the movement's
            // IdContrassegno is set only after the provider call, which relies on the save filling
            // in the lot Id.
            if (ContrassegnoCorrente.Id == 0) ListaContrasegni.Add(ContrassegnoCorrente);
            provider.AggiornaContrassegno(ContrassegnoCorrente);
            if (ContrassegnoMovimentoCorrente.Id == 0) ContrassegnoCorrente.ListaMovimenti.Add(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente.IdContrassegno = ContrassegnoCorrente.Id;
            ContrassegnoMovimentoCorrente.Causale = ContrassegnoCorrente.CausaleCarico;
            ContrassegnoMovimentoCorrente.DataMovimento = ContrassegnoCorrente.DataCarico;
            ContrassegnoMovimentoCorrente.LottoPartenza = ContrassegnoCorrente.LottoPartenza;
            ContrassegnoMovimentoCorrente.LottoFinale = ContrassegnoCorrente.LottoFinale;
            provider.AggiornaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            CalcoloGiacenze(ContrassegnoCorrente);
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
        }
        /// <summary>
        /// Reloads lots for the current site and filters, recomputes stock, and values only lots
        /// with stamps left.
        /// </summary>
        public void VisualizzaContrassegni()
        {
            ListaContrasegni = provider.LeggiContrassegni(SedeCorrente.Id, ContrassegnoDal, ContrassegnoAl, ContrassegnoTipo, ContrassegnoTaglio);
            foreach (var item in ListaContrasegni)
            {
                CalcoloGiacenze(item);
                if (item.ContrassegniRimasti != 0)
                {
                    // First throws if the stamp size has no entry in ListaTA24.
                    item.ValoreUnitario = ListaTA24.First(x => x.Codice == item.TaglioContrassegno).Valore;
                    item.ValoreTotale = item.ValoreUnitario * item.ContrassegniRimasti;
                }
            }
            // Filtering happens after valuation so the remaining-stock figures are already
            // computed.
            if (ContrassegniswSoloResidui == true) ListaContrasegni = new ObservableCollection<Contrassegni>(ListaContrasegni.Where(x => x.ContrassegniRimasti != 0));
            ListaContrasegni = new ObservableCollection<Contrassegni>(ListaContrasegni
                .OrderBy(d => d.DataCarico)
                .ThenBy(p => p.Protocollo)
                .ThenBy(s => s.Serie)
                .ThenBy(i => i.LottoPartenza));
            swContrassegno = false;
            swContrassegnoMovimento = false;
        }
        public void NuovoContrassegnoMovimento()
        {
            // A usage movement needs a saved lot to point to.
            if (ContrassegnoCorrente.Id == 0)
            {
                MessageBox.Show("Selezionare prima un contrassegno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            ContrassegnoMovimentoCorrente.IdContrassegno = ContrassegnoCorrente.Id;
            ContrassegnoMovimentoCorrente.TipoRichiesta = "I";
            // Usage movements are type "S" with default cause "951"; only these reduce remaining
            // stock.
            ContrassegnoMovimentoCorrente.TipoMovimento = "S";
            ContrassegnoMovimentoCorrente.Causale = "951";
            ContrassegnoMovimentoCorrente.DataMovimento = DateTime.Today;
            swContrassegno = false;
            swContrassegnoMovimento = true;
            UCAC.txtDataCaricoM.Focus();
        }
        public void ModificaContrassegnoMovimento(Contrassegnimovimenti oggettoselezionato)
        {
            // The load movement is edited only through bridator lot, never directly.
            if (oggettoselezionato.TipoMovimento == "C") return;
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.Id == oggettoselezionato.Id);
            swContrassegno = false;
            swContrassegnoMovimento = true;
            UCAC.txtDataCaricoM.Focus();
        }
        public void CancellaContrassegniMovimento()
        {
            if (!swContrassegnoMovimento || ContrassegnoMovimentoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione del movimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.Id == ContrassegnoMovimentoCorrente.Id);
            ContrassegnoCorrente.ListaMovimenti.Remove(ContrassegnoMovimentoCorrente);
            provider.CancellaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegnoMovimento = false;
            swContrassegno = true;
            CalcoloGiacenze(ContrassegnoCorrente);
        }
        public void AggiornaContrassegnoMovimento()
        {
            if (!swContrassegnoMovimento) return;
            // The movement date must not precede the lot's load date.
            if (FunzioniNumeriche.IsNullOrZero(ContrassegnoMovimentoCorrente.DataMovimento) ||
                FunzioniNumeriche.IsNullOrZero(ContrassegnoMovimentoCorrente.Causale) ||
                ContrassegnoMovimentoCorrente.LottoPartenza == 0 ||
                ContrassegnoMovimentoCorrente.LottoFinale == 0 ||
                ContrassegnoMovimentoCorrente.DataMovimento < ContrassegnoCorrente.DataCarico)
            {
                MessageBox.Show("Completare i dati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoMovimentoCorrente.LottoFinale < ContrassegnoMovimentoCorrente.LottoPartenza)
            {
                MessageBox.Show("Inserire i lotti correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Overlap is checked only against movements with the same cause within this lot, with
            // the same start/end test as lots. The range is not checked against the lot's own
            // range.
            if (ContrassegnoCorrente.ListaMovimenti
                    .Where(x => x.Causale == ContrassegnoMovimentoCorrente.Causale
                        && x.Id != ContrassegnoMovimentoCorrente.Id
                        && ((ContrassegnoMovimentoCorrente.LottoPartenza >= x.LottoPartenza && ContrassegnoMovimentoCorrente.LottoPartenza <= x.LottoFinale)
                            || (ContrassegnoMovimentoCorrente.LottoFinale >= x.LottoPartenza && ContrassegnoMovimentoCorrente.LottoFinale <= x.LottoFinale)))
                    .Count() != 0)
            {
                MessageBox.Show("Lotti già esistenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoMovimentoCorrente.Id == 0) ContrassegnoCorrente.ListaMovimenti.Add(ContrassegnoMovimentoCorrente);
            provider.AggiornaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegnoMovimento = false;
            swContrassegno = true;
            CalcoloGiacenze(ContrassegnoCorrente);
        }

        /// <summary>
        /// Used = sum of (end - start + 1) over non-load movements. Example: ranges 1–50 and 51–60
        /// use 60; a lot of 100 leaves 40. The result can be negative if movements exceed
        /// NumeroContrassegni.
        /// </summary>
        private void CalcoloGiacenze(Contrassegni item)
        {
            item.ContrassegniUtilizzati = 0; 
            item.ContrassegniRimasti = 0; 
            foreach (var nmov in item.ListaMovimenti.Where(x => x.TipoMovimento != "C"))
            {
                item.ContrassegniUtilizzati = item.ContrassegniUtilizzati + nmov.LottoFinale - nmov.LottoPartenza + 1;
            }
            item.ContrassegniRimasti = item.NumeroContrassegni - item.ContrassegniUtilizzati;
        }
        #endregion

    }
}
