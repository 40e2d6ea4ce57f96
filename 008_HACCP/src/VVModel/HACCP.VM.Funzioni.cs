/*
 * Page-entry routines of the HACCPVVM view-model: each one resets or fills the state a page binds
 * to, then shows that page through InfoPage.CambiaPage with ListaUC and this view-model. Three of
 * them narrow ListaDepositi into a smaller deposit list, and two rebuild ListaStampanti from the
 * installed printers. Most reset or load their data before switching pages; RichiamoManutenzioni
 * loads after the switch.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Drawing.Printing;
using System.Linq;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : Libreria.ZENRELORModel
    {

        /// <summary>
        /// Builds ListaRaggruppamenti from ListaDepositi. Each deposit whose IdDeposito is not null
        /// or zero adds, once, the deposit whose Id it names. Example: A (Id 1), B (Id 2,
        /// IdDeposito 1) and C (Id 3, IdDeposito 1, flagged "O") give [A, C], so IdRaggruppamento
        /// stays 0. With only A and B and none flagged, the result is [A] and the selection becomes
        /// 1.
        /// </summary>
        private void RichiamoTemperature()
        {
            ListaRaggruppamenti = new ObservableCollection<Model.Deposito>();
            foreach (var deposito in ListaDepositi)
            {
                if (!deposito.IdDeposito.IsNullOrZero())
                {
                    if (ListaRaggruppamenti.FirstOrDefault(x => x.Id == deposito.IdDeposito) == null)
                    {
                        var raggruppamento = ListaDepositi.FirstOrDefault(x => x.Id == deposito.IdDeposito);
                        ListaRaggruppamenti.Add(raggruppamento);
                    }
                }
                // A room flagged "O" is added itself as well, so a room that is both a child and
                // flagged can add bridator parent and itself, and a flagged room that is also someone's
                // parent can be added twice.
                if (deposito.RilevazioneTemperatura == "O")
                    ListaRaggruppamenti.Add(deposito);
            }
            // The property is reset to zero first; when exactly one group exists bridator Id is then
            // written to the backing field directly, bypassing the property setter and bridator change
            // notification.
            IdRaggruppamento = 0;
            if (ListaRaggruppamenti != null
                && ListaRaggruppamenti.Count() == 1)
                idraggruppamento = ListaRaggruppamenti.First().Id;
            // Year, month and date come from the local clock at entry; DataOraria keeps only the
            // date part, at midnight.
            AnnoCorrente = DateTime.Now.Year;
            MeseCorrente = DateTime.Now.Month;
            DataOraria = DateTime.Now.Date;
            InfoPage.CambiaPage<UCHACCPTemperature>(ListaUC, this);
        }

        /// <summary>
        /// Produzione
        /// </summary>
        private void RichiamoProduzione()
        {
            DataProduzione = DateTime.Now.Date;
            QuantitaProduzione = 1;
            NumeroColli = 1;
            // The expiry defaults to 14 days after today, so a production dated 1 March gets 15
            // March.
            DataScadenzaProduzione = DataProduzione.AddDays(14);
            IdDocumentoMagazzinoProduzione = null;
            // Picks the first document with IdCausaleScaricoDistintaBase set and
            // IdCausaleCaricoDistintaBase null. When none matches, the value set just above stays
            // null.
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null) != null)
                IdDocumentoMagazzinoProduzione = ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null).Id;
            ListaStampanti = new ObservableCollection<string>();
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
                ListaStampanti.Add(PrinterSettings.InstalledPrinters[i]);
            // The list filled from PrinterSettings.InstalledPrinters is replaced by a new
            // collection sorted with the default string comparer, so the property ends up holding
            // the sorted instance.
            ListaStampanti = new ObservableCollection<string>(ListaStampanti.OrderBy(x => x));
            IdMovimentoProduzione = 0;
            CopieSchedaProduzione = 1;
            swRistampaProduzione = false;
            // swCreaProduzione is the only one of these switches left true after entry.
            swCreaProduzione = true;
            swXlsProduzione = false;
            InfoPage.CambiaPage<UCHACCPProduzione>(ListaUC, this);
        }

        /// <summary>
        /// Scadenze Materie prime
        /// </summary>
        internal void RichiamoScadenze()
        {
            DataOdierna = DateTime.Now.Date;
            swScadenza = false;
            NumeroColli = 0;
            // CaricaScadenze receives the year from DataOdierna, which must already hold today's
            // date, so the two assignments above have to come first.
            CaricaScadenze(DataOdierna.Year);
            InfoPage.CambiaPage<UCHACCPScadenze>(ListaUC, this);
        }

        /// <summary>
        /// Abbattimento Stoccaggio
        /// </summary>
        internal void RichiamoAbbattimentoStoccaggio()
        {
            IdDepositoAbbattimento = null;
            LottoAbbattimento = string.Empty;
            MovimentoArticolo = null;
            swMovimento = false;
            ListaStampanti = new ObservableCollection<string>();
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
                ListaStampanti.Add(PrinterSettings.InstalledPrinters[i]);
            ListaStampanti = new ObservableCollection<string>(ListaStampanti.OrderBy(x => x));
            CopieSchedaProduzione = 1;
            swXlsProduzione = false;
            InfoPage.CambiaPage<UCHACCPAbbatimentoStoccaggio>(ListaUC, this);
        }

        /// <summary>
        /// Scadenze Attrezzature
        /// </summary>
        internal void RichiamoScadenzeAttrezzature()
        {
            CraScadenzaFiltro = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            swScadenzeChiuse = true;
            swScadenzeScadute = true;
            DataInizioScadenze = null;
            DataFineScadenze = null;
            // The first load runs with both scadenze switches true and the date range empty,
            // because those assignments come before it.
            CaricaInizialeScadenzearticoli();
            InfoPage.CambiaPage<UCHACCPScadenzeAttrezzature>(ListaUC, this);
        }

        /// <summary>
        /// Manutenzioni
        /// </summary>
        internal void RichiamoManutenzioni()
        {
            CraScadenzaFiltro = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            CraManutenzione = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            DataInizioScadenze = null;
            DataFineScadenze = null;
            swManutenzione = false;
            InfoPage.CambiaPage<UCHACCPManutenzioni>(ListaUC, this);
            // Here loading follows the page switch, with both filters freshly created and the
            // dates cleared beforehand.
            CaricaManutenzioni();
        }

        /// <summary>
        /// Merce non conforme
        /// </summary>
        internal void RichiamoMerceNonConforme()
        {
            Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            NCDataScadenza = null;
            NCLotto = string.Empty;
            NCMatricola = string.Empty;
            swNCIntestazioneAzienda = true;
            NCDataStampa = DateTime.Now;
            NCIdTecnicoFirma = null;
            IdDepositoAbbattimento = null;
            LottoAbbattimento = string.Empty;
            IdDocumentoMagazzinoScadenze = null;
            NCAnnotazione = "sono stati ritirati dal fornitore in data";
            ListaRitiro = null;
            InfoPage.CambiaPage<UCHACCPMerceNonConforme>(ListaUC, this);
        }

        /// <summary>
        /// Lavori di pulizia
        /// </summary>
        internal void RichiamoLavoriPulizia()
        {
            // Keeps only deposits with LocaleSanificare exactly true, so null counts as false.
            // ImpostaInizioLavoroPulizia runs after this list is rebuilt.
            ListaDepositiPulizia = new ObservableCollection<Model.Deposito>(ListaDepositi.Where(x => x.LocaleSanificare == true));
            ImpostaInizioLavoroPulizia();
            InfoPage.CambiaPage<UCHACCPLavoriPulizia>(ListaUC, this);
        }

        /// <summary>
        /// Sanificazioni
        /// </summary>
        private void RichiamoSanificazioni()
        {
            // Uses the same filter as RichiamoLavoriPulizia, ordered by Descrizione with the
            // default string comparer, which puts a null Descrizione first.
            ListaDepositoUtilizzo = new ObservableCollection<Model.Deposito>(ListaDepositi.Where(x => x.LocaleSanificare == true).OrderBy(z => z.Descrizione));
            AnnoCorrente = DateTime.Now.Year;
            MeseCorrente = DateTime.Now.Month;
            InfoPage.CambiaPage<UCHACCPSanificazioni>(ListaUC, this);
        }
    }
}
