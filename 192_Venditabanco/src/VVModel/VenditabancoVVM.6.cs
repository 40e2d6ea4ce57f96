using Controlli;
using Libreria;
using System;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Linq;
using System.Windows.Controls;
using LibreriaContabilita.DataAccess;
using Venditabanco.Model;
using WPFVenditabanco;
using LibreriaStampe.Stampe;
using LibreriaStampe.ModelStampe;
using LibreriaStampe.DataAccess;
using LibreriaStampe;

namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {

        /// <summary>
        /// Adds (segno 1) or removes (segno -1) this receipt's amounts in the day's takings: one
        /// row per VAT code in Corrispettivi, and revenue ("R") and collection ("I") rows per
        /// account in CorrispettiviConti. Both lists are reloaded from the database first, so the
        /// change is applied to the stored totals and saved at the end.
        /// </summary>
        private void RegistraPNCorrispettivi(int segno)
        {
            if (DocumentoMagazzinoCorrente == null || CausaleCorrente == null) return;
            // Sectional 99 and receipts without a number are not booked into daily takings.
            if (ScontrinoCorrente.Sezionale == 99 || string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento)) return;
            LibreriaContabilita.Model.Modellicontabili Cau = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            LibreriaContabilita.Model.Modellicontabiliconti ContoCassa = Cau.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
            ListaCorrispettivi = provider.GetCorrispettivi(IdAttivita, SezionaleCorrente.Sezionale, ScontrinoCorrente.DataDocumento);
            ListaCorrispettiviConti = provider.GetCorrispettiviConti(IdAttivita, SezionaleCorrente.Sezionale, ScontrinoCorrente.DataDocumento);
            // On a reversal (segno -1) with nothing booked yet for that day and sectional, there
            // is nothing to subtract, so the method stops before any negative rows can be created.
            if (ListaCorrispettivi.Count() == 0 && ListaCorrispettiviConti.Count() == 0 && segno == -1) return;

            foreach (LibreriaMagazzino.Model.Movimentimagazzinoiva itemi in ScontrinoCorrente.ListaMovimentiIva)
            {
                AggiornaCorrispettivi(itemi, segno);
            }

            decimal? totbolla = ScontrinoCorrente.TotaleDocumento;
            // Slots 01..04 are read by reflection, so the receipt type must expose
            // IdTipoIncasso01..04 and ImportoIncasso01..04; renaming any of them makes GetProperty
            // return null and this loop throws.
            for (int n = 1; n <= 4; n++)
            {
                if (ScontrinoCorrente.GetType().GetProperty("IdTipoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null) != null)
                {
                    int Id = Convert.ToInt32(ScontrinoCorrente.GetType().GetProperty("IdTipoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null).ToString());
                    int? SottocontoContabiletest = ListaTipiIncasso.First(x => x.Id == Id).SottocontoContabile;
                    decimal? importoincasso = Convert.ToDecimal(ScontrinoCorrente.GetType().GetProperty("ImportoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null).ToString());
                    if (!SottocontoContabiletest.IsNullOrZero() && !importoincasso.IsNullOrZero())
                    {
                        AggiornaCorrispettiviConti("I", SottocontoContabiletest, importoincasso, null, segno);
                        // Each payment posted to bridator own account is removed from the receipt
                        // total, so only the remainder is booked to the cash account below. With a
                        // total of 100, 30 by card and 20 by voucher, the cash line gets 50.
                        totbolla = totbolla.SottraiValore(importoincasso);
                    }
                }
            }
            // ContoCassa comes from the "PA" line of the accounting template; if the template has
            // none, this throws whenever a remainder is left.
            if (!totbolla.IsNullOrZero()) AggiornaCorrispettiviConti("I", ContoCassa.IdScheda, totbolla, null, segno);

            // Rows of type "O" are excluded from revenue. Each remaining row is posted twice under
            // the same key, taxable amount and then VAT, so the stored figure is gross.
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoconti rigo in
                ScontrinoCorrente.ListaMovimentiConti.Where(x => x.TipoRigoConti != "O"))
            {
                AggiornaCorrispettiviConti("R", rigo.IdSottoconto, rigo.Importo, rigo.CodiceIva, segno);
                // The third argument false tells CalcoloImposta the amount does not already
                // include tax; the tax is worked out on top of the taxable amount.
                decimal imposta = Varie.CalcoloImposta(rigo.Importo, rigo.CodiceIva, false);
                AggiornaCorrispettiviConti("R", rigo.IdSottoconto, imposta, rigo.CodiceIva, segno);
            }
            // Both lists are saved only after every change has been made, so a failure before this
            // point leaves the stored totals as they were.
            provider.AggiornaCorrispettivi(ListaCorrispettivi);
            provider.AggiornaCorrispettiviConti(ListaCorrispettiviConti);
        }

        /// <summary>
        /// Finds the row with the same activity, sectional, date, row type, account, VAT code,
        /// contract, site and cost centre, or creates it, then adds importoricavo times segno. A
        /// new row needs a non-null idscheda because of .Value.
        /// </summary>
        private void AggiornaCorrispettiviConti(string tiporigo, int? idscheda, decimal? importoricavo, string codiceciva, int segno)
        {
            Corrispettiviconti corrispettiviconti = ListaCorrispettiviConti.FirstOrDefault(
                x => x.IdAttivita == IdAttivita && x.Sezionale == SezionaleCorrente.Sezionale
                    && x.DataCorrispettivi == ScontrinoCorrente.DataDocumento && x.TipoRigo == tiporigo
                    && x.IdSchedaContabile == idscheda && x.CodiceIva == codiceciva
                    && x.IdAppaltoCommessa == ScontrinoCorrente.IdAppaltoCommessa
                    && x.IdCantiere == ScontrinoCorrente.IdCantiere && x.IdCentroCosto == ScontrinoCorrente.IdCentroCosto);
            if (corrispettiviconti == null)
            {
                corrispettiviconti = new Corrispettiviconti();
                corrispettiviconti.IdAttivita = IdAttivita;
                corrispettiviconti.Sezionale = SezionaleCorrente.Sezionale;
                corrispettiviconti.DataCorrispettivi = ScontrinoCorrente.DataDocumento;
                corrispettiviconti.TipoRigo = tiporigo;
                corrispettiviconti.IdSchedaContabile = idscheda.Value;
                corrispettiviconti.CodiceIva = codiceciva;
                corrispettiviconti.IdAppaltoCommessa = ScontrinoCorrente.IdAppaltoCommessa;
                corrispettiviconti.IdCantiere = ScontrinoCorrente.IdCantiere;
                corrispettiviconti.IdCentroCosto = ScontrinoCorrente.IdCentroCosto;
                ListaCorrispettiviConti.Add(corrispettiviconti);
            }
            // AggiungiValore allows for a null amount; a null result throws at .Value.
            corrispettiviconti.Importo = FunzioniNumeriche.AggiungiValore(corrispettiviconti.Importo, importoricavo * segno).Value;
        }

        /// <summary>
        /// One row per activity, sectional, date and VAT code; the gross amount (taxable plus tax)
        /// is added with the sign of segno.
        /// </summary>
        private void AggiornaCorrispettivi(LibreriaMagazzino.Model.Movimentimagazzinoiva itemi, int segno)
        {
            Corrispettivi corrispettivi = ListaCorrispettivi.FirstOrDefault(x => x.IdAttivita == IdAttivita && x.Sezionale == SezionaleCorrente.Sezionale
                                    && x.DataCorrispettivi == ScontrinoCorrente.DataDocumento && x.CodiceIva == itemi.CodiceIva);
            if (corrispettivi == null)
            {
                corrispettivi = new Corrispettivi();
                corrispettivi.IdAttivita = IdAttivita;
                corrispettivi.Sezionale = SezionaleCorrente.Sezionale;
                corrispettivi.DataCorrispettivi = ScontrinoCorrente.DataDocumento;
                corrispettivi.CodiceIva = itemi.CodiceIva;
                ListaCorrispettivi.Add(corrispettivi);
            }
            corrispettivi.ImportoCorrispettivo = corrispettivi.ImportoCorrispettivo.AggiungiValore(itemi.Imponibile * segno);
            corrispettivi.ImportoCorrispettivo = corrispettivi.ImportoCorrispettivo.AggiungiValore(itemi.Imposta * segno);
        }

        /// <summary>
        /// Switches a non-invoice sale to the invoice document set in the terminal's settings, if
        /// there is one and the user confirms. The invoice header panel is closed either way.
        /// </summary>
        internal void ImpostaFattura()
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento != "FT" && !Accessi.DocumentoVenditaBancoFt.IsNullOrZero())
            {
                if (MessageBox.Show("Emissione fattura ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Codice == Accessi.DocumentoVenditaBancoFt);
                    ModificaChiusuraDocumento();
                }
            }
            swIntestazioneFattura = false;
        }

        /// <summary>
        /// The header is updated first, then every article row already saved (Id not 0) is moved to
        /// the new document and closed again, so the rows stay consistent with the header.
        /// </summary>
        private void ModificaChiusuraDocumento()
        {
            ScontrinoCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemart in ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0))
            {
                itemart.IdDocumentoMagazzino = DocumentoMagazzinoCorrente.Id;
                RigoScontrino = itemart;
                ChiudiRigo(false);
            }
        }

        internal void FatturaCliente()
        {
            WPFVenditabancoRicercaClienti rc = new WPFVenditabancoRicercaClienti(this);
            rc.ShowDialog();
        }

        /// <summary>
        /// Turns an invoice back into the document whose Id is IdDocumentoMagazzino and reloads the
        /// customer from IdCliforCorrente.
        /// </summary>
        internal void CancellaIntestazione()
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && !Accessi.DocumentoVenditaBanco.IsNullOrZero())
            {
                if (MessageBox.Show("Cancello fattura ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzino);
                    ModificaChiusuraDocumento();
                    ClienteCorrente = LetturaCliente(IdCliforCorrente);
                }
            }
            RichiamoPannelloIniziale();
        }

        internal void NuovaIntestazioneFattura()
        {
            ClienteCorrente = new Venditabanco.Model.Clifor();
            swIntestazioneFattura = true;
            UCVB.txtRagsocFattura.Focus();
        }

        internal void RicercaComune()
        {
            WPFVenditabancoRicercaComuni rc = new WPFVenditabancoRicercaComuni(this);
            rc.ShowDialog();
        }

        /// <summary>
        /// Only a customer not yet saved (Id 0) is written. The registry record is created first so
        /// bridator Id can be linked, then a new code is taken from the CLIFOR numbering.
        /// </summary>
        internal void SalvaIntestazione()
        {
            if (ClienteCorrente.Id != 0) return;

            Anagrafica an = new Anagrafica();
            an.RagionprineVane = ClienteCorrente.RagionprineVane;
            an.CodiceFiscale = ClienteCorrente.CodiceFiscale;
            an.PartitaIva = ClienteCorrente.PartitaIva;
            an.IndirizzoLegale = ClienteCorrente.Indirizzo;
            an.ComuneLegale = ClienteCorrente.ComuneLegale;
            GestioneAnagraficaProvider.PutAnagrafica(an);

            ClienteCorrente.IdAnagrafica = an.Id;
            ClienteCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
            provider.AggiornaClifor(ClienteCorrente);
            ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
            // Called after AggiornaClifor so the label shows the new code.
            ImpostaClient();
            ScontrinoCorrente.IdClifor = ClienteCorrente.Id;
            swIntestazioneFattura = false;
            ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
        }

        internal void ImpostaClient()
        {
            RagionprineVaneCliente = string.Empty;
            if (ClienteCorrente != null) RagionprineVaneCliente = ClienteCorrente.Codice.ToString() + " - " + ClienteCorrente.RagionprineVane;
            if (UCVB != null) UCVB.btnCliente.Content = RagionprineVaneCliente;
        }

        /// <summary>
        /// Builds the cash closing. In single-user mode the closings already saved for the day are
        /// loaded first; in swUsername mode the totals are summed over every station that has a
        /// sales document.
        /// </summary>
        internal void ChiusuraCassa()
        {
            if (ListaPostazioni == null) return;
            ListaChiusure = new System.Collections.ObjectModel.ObservableCollection<Venditabancochiusure>();
            if (!swUsername)
            {
                ListaChiusure = provider.LeggiChiusure(DataLavoro, Username);
                foreach (Venditabancochiusure itemc in ListaChiusure)
                {
                    itemc.ListaIncassi = provider.LeggiIncassi(DataLavoro, itemc.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                    itemc.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, itemc.OraChiusura, string.Empty, string.Empty, swCancellati);
                    itemc.ListaReparti = provider.LeggiReparti(DataLavoro, itemc.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                }
            }

            // For a past day that already has a saved closing, the last one is shown as it is;
            // otherwise the totals are worked out again as of now.
            if (DataLavoro != DateTime.Today && ListaChiusure.Count() != 0 && !swUsername)
            {
                ChiusuraTotali = ListaChiusure.LastOrDefault();
            }
            else
            {
                ChiusuraTotali = new Venditabancochiusure();
                ChiusuraTotali.Username = Username;
                ChiusuraTotali.DataChiusura = DataLavoro;
                ChiusuraTotali.OraChiusura = DateTime.Now.TimeOfDay;
                ChiusuraTotali.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<ChiusuraIncassi>();
                ChiusuraTotali.ListaReparti = new System.Collections.ObjectModel.ObservableCollection<StampaReparti>();
                if (!swUsername) ChiusuraTotali.ListaIncassi = provider.LeggiIncassi(DataLavoro, null, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                // Concat joins each station's rows in a new collection, so rows
                                // with the same code stay separate and are not merged.
                                ChiusuraTotali.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<ChiusuraIncassi>(ChiusuraTotali.ListaIncassi.Concat(provider.LeggiIncassi(DataLavoro, null, docu.Id, ScontrinoSezionale)));
                            }
                        }
                    }
                }

                if (!swUsername) ChiusuraTotali.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, null, string.Empty, string.Empty, swCancellati);
                else ChiusuraTotali.ElencoMovimenti = provider.GetMovimenti(string.Empty, DataLavoro, DataLavoro, null, string.Empty, string.Empty, swCancellati);
                if (!swUsername) ChiusuraTotali.ListaReparti = provider.LeggiReparti(DataLavoro, null, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                ChiusuraTotali.ListaReparti = new System.Collections.ObjectModel.ObservableCollection<StampaReparti>(ChiusuraTotali.ListaReparti.Concat(provider.LeggiReparti(DataLavoro, null, docu.Id, ScontrinoSezionale)));
                            }
                        }
                    }
                }

                if (!swUsername)
                {
                    ChiusuraTotali.AperturaContanti = provider.SaldoApertura(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale, ListaTipiIncasso, InfoGlobali.NomeTerminale, 1);
                    ChiusuraTotali.AperturaPE = provider.SaldoApertura(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale, ListaTipiIncasso, InfoGlobali.NomeTerminale, 4);
                }
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                ChiusuraTotali.AperturaContanti = ChiusuraTotali.AperturaContanti.AggiungiValore(provider.SaldoApertura(DataLavoro, docu.Id, ScontrinoSezionale, ListaTipiIncasso, item.Id, 1));
                                ChiusuraTotali.AperturaPE = ChiusuraTotali.AperturaPE.AggiungiValore(provider.SaldoApertura(DataLavoro, docu.Id, ScontrinoSezionale, ListaTipiIncasso, item.Id, 4));
                            }
                        }
                    }
                }

                // Opening balances are movement type "I"; register payment type 1 is cash and 4 is
                // electronic. A non-zero sum of these movements replaces the balance from
                // SaldoApertura.
                decimal du = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "I" && t.PagamentoRegistratoreCassa == 1).Sum(x => x.Importo);
                if (du != 0) ChiusuraTotali.AperturaContanti = du;
                du = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "I" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
                if (du != 0) ChiusuraTotali.AperturaPE = du;
                // Every collection code other than 4 counts as cash, so any code added later falls
                // into the cash total.
                ChiusuraTotali.TotaleIncassiContanti = ChiusuraTotali.ListaIncassi.Where(x => x.CodiceIncasso != 4).Sum(x => x.Incasso);
                ChiusuraTotali.TotaleIncassiPE = ChiusuraTotali.ListaIncassi.Where(x => x.CodiceIncasso == 4).Sum(x => x.Incasso);
                ChiusuraTotali.TotaleIncassi99 = ChiusuraTotali.ListaIncassi.Sum(x => x.Incasso99);
                ChiusuraTotali.PrelieviContanti = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "P" && t.PagamentoRegistratoreCassa != 4).Sum(x => x.Importo);
                ChiusuraTotali.PrelieviPE = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "P" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
                ChiusuraTotali.VersamentiContanti = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "V" && t.PagamentoRegistratoreCassa != 4).Sum(x => x.Importo);
                ChiusuraTotali.VersamentiPE = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "V" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
            }
        }
    }
}
