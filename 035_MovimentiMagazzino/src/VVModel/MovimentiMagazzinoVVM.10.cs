/*
 * Turns movements recorded by an app into accounting entries and prints the cash-closing report.
 * SpeseApp posts one selected expense as a two-row journal entry and can save its receipt image.
 * SbloccaSpese clears the flag again for the movements of DataIncassi. Both methods then reload
 * the list through LeggiMovApp. CaricaDistinta resets ChiusuraTotali and loads the closings for
 * DataIncassi before opening a dialog bound to this view model, and StampaDistinta will not print
 * while ChiusuraTotali.Id is 0. StampaDistinta builds the receipt and expense rows, while
 * CreaIncasso keeps running totals per payment type in ListaTipiIncassiApp.
 */
using Controlli;
using Libreria;
using LibreriaContabilita.Model;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Linq;
using System.Windows;
using LibreriaMagazzino.Model;
using Main;
using GestioneAnagrafica.AnagraficaCondivisa;
using LibreriaMagazzino;
using GestioneAnagrafica.Documenti.Ordini;
using GestioneAnagrafica.Documenti.Fatture;
using LibreriaStampe;
using System.Drawing;
using GestioneAnagrafica.Documenti;
using LibreriaContabilita;
using System.IO;
using static Libreria.ModuliEsterni;
using static Libreria.PartiteAperte;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region MetodiITEM
        /// <summary>
        /// Needs exactly one ticked movement. The journal entry is built only when module 2 is
        /// active for DataIncassi. It has a header, a debit row on the chosen contra account and a
        /// credit row on the payment type's account, both for ImportoIncasso1. The movement is
        /// flagged with true and the list is reloaded whether or not the entry was built.
        /// </summary>
        internal void SpeseApp()
        {
            Movimentiapp movapp;

            // Count != 1 rejects both no selection and several selections, so two ticked rows show
            // the message and return before anything is written.
            if (ListaMovimentiApp.Count(x => x.swSelezionato) != 1)
            { MessageBox.Show("Selezionare una sola spesa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

            movapp = ListaMovimentiApp.First(x => x.swSelezionato == true);

            // The activation check reads DataIncassi before the next block overwrites it with the
            // movement's own date.
            if (Varie.controlloattivazionemodulo(2, DataIncassi) == true)
            {
                // Both validations sit inside the module branch, so with the module inactive
                // neither a contra account nor a causal code is required.
                if (IdSottocontoApp == null)
                { MessageBox.Show("Selezionare una contropartita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

                if (IdCausaleIncasso == null) { MessageBox.Show("Scegliere una causale ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

                // The activity comes from the deposit flagged as principal. First throws if no
                // deposit has the flag, and .Value throws if its activity id is null.
                IdAttivita = ListaDepositi.First(x => x.swDepositoPrincipale == true).IdAziendeAttivita.Value;
                CodiceAttivita = ListaDepositi.First(x => x.IdAziendeAttivita == IdAttivita).CodiceAttivita.Value;

                // DataIncassi is a shared property, so after this call it holds the expense's
                // date, and a later SbloccaSpese filters on that date.
                DataIncassi = movapp.DataMovimento;
                Primanota PN = new Primanota();

                PN.ListaConti = new ObservableCollection<Primanotaconti>();
                PN.ListaIva = new ObservableCollection<Primanotaiva>();
                Primanotaconti conti = new Primanotaconti();

                PN.IdAzienda = (short)AziendaCorrente.Id;
                PN.IdAttivita = IdAttivita;
                PN.Esercizio = DataIncassi.Year;
                PN.DataRegistrazione = DataIncassi;
                // The registration number is requested for the year of the movement date, the same
                // year stored in Esercizio.
                PN.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, CodiceAttivita, DataIncassi.Year, 0, "", true);

                PN.IdCausaleContabile = IdCausaleIncasso.Value;
                PN.DescrizioneRegistrazione = movapp.DescrizioneSpesa;

                // The rows below copy PN.Id into IdPrimaNota after this call, so the header has to
                // be saved before them.
                MovimentiContabili.AggiornaPN(PN);

                // Row 1 debits the contra account and row 2 credits the payment type's account
                // with the same ImportoIncasso1, so the entry balances. Payment slots 2 and 3 are
                // not posted.
                conti = new Primanotaconti();
                conti.IdPrimaNota = PN.Id;
                conti.Rigo = 1;
                conti.TipoConto = "G";
                conti.IdScheda = IdSottocontoApp.Value;
                conti.ImportoDare = movapp.ImportoIncasso1;
                conti.swAnnullabile = true;
                conti.SegnoCausale = "D";
                conti.IdSchedaSchedaContabile = IdSottocontoApp;
                MovimentiContabili.AggiornoSottoconto(conti);

                Tipiincassi scelto;

                // First throws if IdTipoIncasso1 is not in ListaTipiIncasso, and
                // SottocontoContabile.Value throws if that type has no ledger account.
                scelto = ListaTipiIncasso.First(x => x.Id == movapp.IdTipoIncasso1);

                conti = new Primanotaconti();
                conti.IdPrimaNota = PN.Id;
                conti.Rigo = 2;
                conti.TipoConto = "G";
                conti.IdScheda = scelto.SottocontoContabile.Value;
                conti.ImportoAvere = movapp.ImportoIncasso1;
                conti.swAnnullabile = true;
                conti.SegnoCausale = "A";
                conti.IdSchedaSchedaContabile = scelto.SottocontoContabile;
                MovimentiContabili.AggiornoSottoconto(conti);

                //salvare l'immagine
                if (string.IsNullOrEmpty(movapp.Immagine) == false)
                {
                    // The receipt image is kept on the movement as Base64 text and is decoded to
                    // raw bytes here.
                    string strBase64 = movapp.Immagine;

                    byte[] bytes = null;
                    bytes = Convert.FromBase64String(strBase64);

                    // The stream is rewound after writing so the image decoder reads from the
                    // first byte.
                    MemoryStream ms = new MemoryStream();
                    ms.Write(bytes, 0, bytes.Length);
                    ms.Position = 0;
                    Image returnImage = Image.FromStream(ms);

                    // Builds a UNC folder of the form \\server\share\documenti\database from the
                    // global settings.
                    string NomeCartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente;
                    // The file name comes from the entry id padded to ten digits, e.g. id 123
                    // gives "PN0000000123-0001.jpg", which links the receipt to bridator ledger entry.
                    string nomeiMG = "PN" + PN.Id.ToString("0000000000") + "-0001.jpg";
                    // Always written in JPEG format, whatever format the decoded image had.
                    returnImage.Save(NomeCartella + "\\" + nomeiMG, System.Drawing.Imaging.ImageFormat.Jpeg);

                }
            }

            // Runs outside the module branch, so with the module inactive the movement is only
            // flagged and no journal entry exists.
            provider.AggiornaMovimentoApp(movapp.Id, true);

            MessageBox.Show("Fine registrazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            LeggiMovApp();

        }

        /// <summary>
        /// After a Yes (the default button is No), this reloads the movements with the second
        /// argument true. It then calls AggiornaMovimentoApp with false for each one whose
        /// DataMovimento equals DataIncassi. The equality compares full DateTime values, so the
        /// time part must match too.
        /// </summary>
        internal void SbloccaSpese()
        {
            if (MessageBox.Show("Confermi lo sblocco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // This replaces ListaMovimentiApp, and LeggiMovApp at the end reloads it again for the
            // normal view.
            ListaMovimentiApp = provider.Leggimovimentiapp(TipoApp, true);

            foreach (Movimentiapp movapp in ListaMovimentiApp.Where(x => x.DataMovimento == DataIncassi))
            {
                provider.AggiornaMovimentoApp(movapp.Id, false);
            }

            MessageBox.Show("Fine blocco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            LeggiMovApp();

        }
        /// <summary>
        /// Resets the date to today before showing the page, so the closing search starts from the
        /// current day.
        /// </summary>
        internal void DistintaIncasso()
        {
            DataIncassi = DateTime.Now.Date;
            InfoPage.VediPage<UCMovimentiMagazzinoListaAppDistinta>(ListaUC, this);
        }

        /// <summary>
        /// A fresh ChiusuraTotali drops any closing picked earlier, so StampaDistinta rejects
        /// printing until one is chosen again.
        /// </summary>
        internal void CaricaDistinta()
        {
            ChiusuraTotali = new Venditabancochiusure();
            ListaChiusure = provider.LeggiChiusure(DataIncassi);
            WPFMovimentiMagazzinoListaAppDistinte wPF = new WPFMovimentiMagazzinoListaAppDistinte(this);
            wPF.ShowDialog();
        }

        internal void StampaDistinta()
        {
            // An Id of 0 means no closing has been chosen.
            if (ChiusuraTotali.Id == 0)
            { MessageBox.Show("Scegliere una distinta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }



            //ci sono gli incassi di immediato e gli incassi scaduti
            var listamovimenti = provider.LeggiMovimentiDistinta(ChiusuraTotali.Username, ChiusuraTotali.DataChiusura);
            // Movements are split by Tipo: "SP" rows are expenses and "IC" rows are receipts. Rows
            // with any other Tipo appear in neither list.
            ObservableCollection<Movimentiapp> listaSpese = new ObservableCollection<Movimentiapp>(listamovimenti.Where(x => x.Tipo == "SP"));
            ObservableCollection<Movimentiapp> listaIncassi = new ObservableCollection<Movimentiapp>(listamovimenti.Where(x => x.Tipo == "IC"));

            // Rebuilt on every print so that payment totals from an earlier print don't carry
            // over.
            ListaTipiIncassiApp = new ObservableCollection<TipiIncassiApp>();
            ObservableCollection<ListaIncassi> lista = new ObservableCollection<ListaIncassi>();

            ObservableCollection<ListaSpese> listadatistampare = new ObservableCollection<ListaSpese>();

            //prima gli incassi normali
            foreach (Movimentiapp item in listaIncassi)
            {
                // Called once per movement, not once per article, so a movement with three
                // articles still adds its payments to the totals only once.
                CreaIncasso(item, 1);
                foreach (Movimentiapparticoli movimentiapparticoli in item.ListaArticoli)
                {



                    // One printed row is made per article, so the customer and payment columns
                    // repeat for every article of the same movement.
                    ListaIncassi? datistampare = new ListaIncassi();
                    datistampare.IdCliente = item.IdClifor.Value;
                    // item.IdClifor.Value throws if the movement has no customer, and First throws
                    // if the customer is missing from ListaClientiFornitori.
                    datistampare.RagionprineVane = ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;

                    datistampare.NumeroDocumentoApp = item.NumeroMovimento;


                    // A slot is filled only when its type id is neither null nor zero. A
                    // description stored on the movement wins over the payment type's own
                    // description.
                    if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso1) == false)
                    {
                        if (string.IsNullOrEmpty(item.DescrizioneIncasso1) == false) datistampare.Pagamento1 = item.DescrizioneIncasso1;
                        else datistampare.Pagamento1 = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso1).Descrizione;

                        datistampare.ImpotoPagamento1 = item.ImportoIncasso1;
                    }
                    if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso2) == false)
                    {
                        if (string.IsNullOrEmpty(item.DescrizioneIncasso2) == false) datistampare.Pagamento2 = item.DescrizioneIncasso2;
                        else datistampare.Pagamento2 = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso2).Descrizione;


                        datistampare.ImpotoPagamento2 = item.ImportoIncasso2;
                    }
                    if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso3) == false)
                    {
                        if (string.IsNullOrEmpty(item.DescrizioneIncasso3) == false) datistampare.Pagamento3 = item.DescrizioneIncasso3;
                        else datistampare.Pagamento3 = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso3).Descrizione;
                        datistampare.ImpotoPagamento3 = item.ImportoIncasso3;
                    }

                    // An article tied to a stock movement takes its document date and number from
                    // that movement, with "*" in front, so number 123 prints as "*123". Otherwise
                    // the article refers to a due date, and the data comes from its parent item.
                    if (FunzioniNumeriche.IsNullOrZero(movimentiapparticoli.IdMovimentiMagazzino) == false)
                    {
                        Movimentimagazzino movmag = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(movimentiapparticoli.IdMovimentiMagazzino.Value);
                        datistampare.DataDocumento = movmag.DataDocumento;
                        datistampare.NumeroDocumento = "*" + movmag.NumeroDocumento;

                    }
                    else
                    {
                        // IdPartitaScadenza.Value throws if the article has neither a stock
                        // movement nor a due date.
                        Partitescadenze partitescadenze = GetScadenza(movimentiapparticoli.IdPartitaScadenza.Value);
                        Partite partite = GetPartita(partitescadenze.IdPartite, null);
                        datistampare.DataDocumento = partite.DataDocumento;
                        datistampare.NumeroDocumento = partite.NumeroDocumento;

                    }

                    // The amount collected for each article is its unit price, and its discount
                    // amount is printed as the allowance.
                    datistampare.ImportoIncasso = movimentiapparticoli.PrezzoUnitario.Value;
                    datistampare.Abbuono = movimentiapparticoli.ScontoImporto;

                    lista.Add(datistampare);
                }
            }
            // Receipt rows are ordered by customer name, then by the app's document number.
            lista = new ObservableCollection<ListaIncassi>(lista.OrderBy(r => r.RagionprineVane).ThenBy(z => z.NumeroDocumentoApp));

            //spese
            foreach (Movimentiapp item in listaSpese)
            {
                // Expenses use sign -1. With cash receipts of 100 and a cash expense of 30, that
                // payment type totals 70.
                CreaIncasso(item, -1);

                // An expense is expected to have bridator payment in slot 1 only; bridator type must exist
                // in ListaTipiIncasso or First throws.
                var scelto = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso1);

                // ImportoIncasso1.Value throws if an expense has no amount in slot 1.
                ListaSpese spesa = new ListaSpese();
                spesa.DescrizioneSpesa = item.DescrizioneSpesa;
                spesa.ImportoSpesa = item.ImportoIncasso1.Value;
                spesa.DescrizionePagamento = scelto.Descrizione;

                listadatistampare.Add(spesa);
            }

            // The report receives the date and user, then each denomination field of the closing
            // under its own property name. A null or zero count becomes an empty string through
            // ImpostaParamnetro.
            List<ParametriReport> listaparemetri = new List<ParametriReport>();
            ParametriReport dataincasso = new ParametriReport();
            dataincasso.Nome = "DataIncasso";
            // The printed date is DataIncassi in the current culture's short format, not the
            // closing's DataChiusura.
            dataincasso.Valore = DataIncassi.ToShortDateString();
            listaparemetri.Add(dataincasso);

            ParametriReport utente = new ParametriReport();
            utente.Nome = "Utente";
            utente.Valore = ChiusuraTotali.Username;
            listaparemetri.Add(utente);
            listaparemetri.Add(ImpostaParamnetro("ValoreCent1", ChiusuraTotali.ValoreCent1));
            listaparemetri.Add(ImpostaParamnetro("ValoreCent2", ChiusuraTotali.ValoreCent2));
            listaparemetri.Add(ImpostaParamnetro("ValoreCent5", ChiusuraTotali.ValoreCent5));
            listaparemetri.Add(ImpostaParamnetro("ValoreCent10", ChiusuraTotali.ValoreCent10));
            listaparemetri.Add(ImpostaParamnetro("ValoreCent20", ChiusuraTotali.ValoreCent20));
            listaparemetri.Add(ImpostaParamnetro("ValoreCent50", ChiusuraTotali.ValoreCent50));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro1", ChiusuraTotali.ValoreEuro1));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro2", ChiusuraTotali.ValoreEuro2));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro5", ChiusuraTotali.ValoreEuro5));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro10", ChiusuraTotali.ValoreEuro10));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro20", ChiusuraTotali.ValoreEuro20));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro50", ChiusuraTotali.ValoreEuro50));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro100", ChiusuraTotali.ValoreEuro100));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro200", ChiusuraTotali.ValoreEuro200));
            listaparemetri.Add(ImpostaParamnetro("ValoreEuro500", ChiusuraTotali.ValoreEuro500));
            listaparemetri.Add(ImpostaParamnetro("Cent1", ChiusuraTotali.Cent1));
            listaparemetri.Add(ImpostaParamnetro("Cent2", ChiusuraTotali.Cent2));
            listaparemetri.Add(ImpostaParamnetro("Cent5", ChiusuraTotali.Cent5));
            listaparemetri.Add(ImpostaParamnetro("Cent10", ChiusuraTotali.Cent10));
            listaparemetri.Add(ImpostaParamnetro("Cent20", ChiusuraTotali.Cent20));
            listaparemetri.Add(ImpostaParamnetro("Cent50", ChiusuraTotali.Cent50));
            listaparemetri.Add(ImpostaParamnetro("Euro1", ChiusuraTotali.Euro1));
            listaparemetri.Add(ImpostaParamnetro("Euro2", ChiusuraTotali.Euro2));
            listaparemetri.Add(ImpostaParamnetro("Euro5", ChiusuraTotali.Euro5));
            listaparemetri.Add(ImpostaParamnetro("Euro10", ChiusuraTotali.Euro10));

            listaparemetri.Add(ImpostaParamnetro("Euro20", ChiusuraTotali.Euro20));
            listaparemetri.Add(ImpostaParamnetro("Euro50", ChiusuraTotali.Euro50));
            listaparemetri.Add(ImpostaParamnetro("Euro100", ChiusuraTotali.Euro100));
            listaparemetri.Add(ImpostaParamnetro("Euro200", ChiusuraTotali.Euro200));
            listaparemetri.Add(ImpostaParamnetro("Euro500", ChiusuraTotali.Euro500));
            listaparemetri.Add(ImpostaParamnetro("TotaleIncassiContanti", ChiusuraTotali.TotaleIncassi));

            // The report gets four collections in this order: payment totals, receipt rows,
            // expense rows and product groups.
            List<object> listaDati = new List<object>();
            listaDati.Add(ListaTipiIncassiApp);
            listaDati.Add(lista);
            listaDati.Add(listadatistampare);
            listaDati.Add(ListaGruppiMerceologici);
            ElsatixRepo elsatixRepo = new ElsatixRepo("MovimentiMagazzino", listaDati, "DistintaIncasso.rdlc", listaparemetri, true);
            elsatixRepo.Show();


        }

        /// <summary>
        /// Handles each of the three payment slots whose type id is set. It finds the summary entry
        /// in ListaTipiIncassiApp by type id, creating it with the type's description if needed,
        /// and adds amount × segno to it. For example, slot 1 type 4 for 50 and slot 2 type 4 for
        /// 20 give one entry of 70. The type must exist in ListaTipiIncasso, and the slot's amount
        /// must not be null.
        /// </summary>
        private void CreaIncasso(Movimentiapp item, int segno)
        {
            if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso1) == false)
            {
                var scelto = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso1);
                var scelto2 = ListaTipiIncassiApp.FirstOrDefault(y => y.Id == item.IdTipoIncasso1);

                if (scelto2 == null)
                {
                    scelto2 = new TipiIncassiApp();
                    scelto2.Id = item.IdTipoIncasso1.Value;
                    scelto2.Descrizione = scelto.Descrizione;
                    ListaTipiIncassiApp.Add(scelto2);

                }
                scelto2.ImportoIncasso += item.ImportoIncasso1.Value * segno;
            }
            if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso2) == false)
            {
                var scelto = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso2);
                var scelto2 = ListaTipiIncassiApp.FirstOrDefault(y => y.Id == item.IdTipoIncasso2);

                if (scelto2 == null)
                {
                    scelto2 = new TipiIncassiApp();
                    scelto2.Id = item.IdTipoIncasso2.Value;
                    scelto2.Descrizione = scelto.Descrizione;
                    ListaTipiIncassiApp.Add(scelto2);

                }
                scelto2.ImportoIncasso += item.ImportoIncasso2.Value * segno;
            }
            if (FunzioniNumeriche.IsNullOrZero(item.IdTipoIncasso3) == false)
            {
                var scelto = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso3);
                var scelto2 = ListaTipiIncassiApp.FirstOrDefault(y => y.Id == item.IdTipoIncasso3);

                if (scelto2 == null)
                {
                    scelto2 = new TipiIncassiApp();
                    scelto2.Id = item.IdTipoIncasso3.Value;
                    scelto2.Descrizione = scelto.Descrizione;
                    ListaTipiIncassiApp.Add(scelto2);

                }
                scelto2.ImportoIncasso += item.ImportoIncasso3.Value * segno;
            }

        }

        /// <summary>
        /// Null and zero both become an empty string; any other value uses ToString, so 0 gives ""
        /// and 3 gives "3".
        /// </summary>
        private ParametriReport ImpostaParamnetro(string nome, int? valore)
        {
            ParametriReport p = new ParametriReport();
            p.Nome = nome;
            if (FunzioniNumeriche.IsNullOrZero(valore) == false)
            {
                p.Valore = valore.Value.ToString();
            }
            else
                p.Valore = string.Empty;
            return p;
        }

        /// <summary>
        /// Same rule as the int overload. decimal.ToString follows the current culture and keeps
        /// the scale, so 12.50 prints as "12,50" under an Italian culture.
        /// </summary>
        private ParametriReport ImpostaParamnetro(string nome, decimal? valore)
        {
            ParametriReport p = new ParametriReport();
            p.Nome = nome;
            if (FunzioniNumeriche.IsNullOrZero(valore) == false)
            {
                p.Valore = valore.Value.ToString();
            }
            else
                p.Valore = string.Empty;
            return p;
        }


        /// <summary>
        /// Sets MovimentoApp to the list entry with the given id before opening the modal image
        /// dialog on this view model. First throws if no entry has that id.
        /// </summary>
        internal void VisualizzaImgApp(int? idmovapp)
        {
            MovimentoApp = ListaMovimentiApp.First(x => x.Id == idmovapp);

            WPFMovimentiMagazzinoImmagineAPP WPF = new WPFMovimentiMagazzinoImmagineAPP(this);
            WPF.ShowDialog();
        }

        #endregion

    }
}
