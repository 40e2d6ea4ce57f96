/*
 * Checks the current till record (CassaCorrente) and prints it as the document type it resolves
 * to. That can be a receipt through the RT routines, a commercial document or the generic
 * document, each called by name through ControlloPersonalizzazioni.RichiamoMetodo. StampaDocumento
 * runs a chain of guards that return early on any failed check or declined confirmation, then
 * fills ListaConti via CreaDettaglioDocumento; later steps index that list at position 0. After a
 * receipt print, AcquisisciDatiScontrino copies the returned fiscal data back, while
 * AbortisciConto hands the document number back through Varie.ScalaNumerazione and sets it to
 * zero.
 */
using System;
using System.Linq;
using Libreria;
using System.ComponentModel;
using System.Windows;
using LibreriaStampe;
using Newtonsoft.Json;
using Controlli;
using LibreriaModelStampe.Model;
using System.Collections.ObjectModel;
using LibreriaHotel;
using Conto.Model;
using LibreriaHotel.Model;
using LibreriaModelStampe;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// swstampafinestra forces an RF into the "DC" branch and is stored on the first account;
        /// swanteprima skips the cash-machine payment, the ControlloDocumento confirmation and the
        /// final AggiornaCassa call.
        /// </summary>
        internal void StampaDocumento(bool swstampafinestra, bool swanteprima)
        {
            RispostaRT rispostart;

            // FT and RF documents need a non-zero sezionale and, in the next check, a non-zero
            // till number; each failure shows an error and stops.
            if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "RF") && CassaCorrente.Sezionale == 0)
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "RF") && CassaCorrente.NumeroCassa == 0)
            {
                MessageBox.Show("ATTENZIONE! numero cassa non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The upper limit applies only when ContoSezionaleMax is set: with a maximum of 3,
            // sezionale 4 is refused, while a maximum of 0 or null means no limit. An FT on
            // sezionale 9 is refused regardless of the limit.
            if (((FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.ContoSezionaleMax) == false && CassaCorrente.Sezionale > DatiGeneraliHotel.ContoSezionaleMax) || (CassaCorrente.TipoDocumento == "FT" && CassaCorrente.Sezionale == 9)))
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // A deferred document cannot go ahead without a client id.
            if (CassaCorrente.swDifferito == true && FunzioniNumeriche.IsNullOrZero(CassaCorrente.IdCliente))
            {
                MessageBox.Show("ATTENZIONE! Manca codice cliente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // An RF outside sezionale 9 is refused when the structure prints its corrispettivi as
            // FT.
            if (CassaCorrente.TipoDocumento == "RF" && CassaCorrente.Sezionale != 9 && StrutturaCorrente.TipoStampaCorrispettivi == "FT")
            {
                MessageBox.Show("Impossibile stampare uno scontrino!");
                return;
            }

            // A record that already has a number is left as it is, with no message, so any
            // non-zero NumeroDocumento seen further down was set after this point.
            if (CassaCorrente.NumeroDocumento != 0)
                return;

            // Both confirmations below default to No, so closing the dialog also cancels the
            // print.
            if (!FunzioniNumeriche.IsNullOrZero(CassaCorrente.TassaSoggiorno) && CassaCorrente.Sezionale == 9)
                if (MessageBox.Show("ATTENZIONE! Incasso tassa di soggiorno! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

            //Se non esiste incasso oppure se esiste ma non è contanti devo avvisare che si sta stampando il documento con valore non contante
            if ((CassaCorrente.Sezionale == 9 && CassaCorrente.ListaIncassi.Count() == 1 && CassaCorrente.ListaIncassi[0].TipoIncasso.swContanti != true) || (CassaCorrente.Sezionale == 9 && CassaCorrente.ListaIncassi.Count() != 1))
                if (MessageBox.Show("Pagamento diverso da contanti! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

            //Controllo licenza
            if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true && CassaCorrente.NumeroDocumento == 0 && swanteprima == false && CassaCorrente.swDifferito != true && CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true) != null)
            {
                // Only the first cash payment's value is sent to the cash machine, and only
                // outside preview for a non-deferred record; a false result stops the print.
                decimal incassoContanti = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true).Valore;
                if (LibreriaHotel.GestioneCassaAutomatica.EffettuaPagamento(incassoContanti) == false)
                    return;
            }

            // ListaConti is rebuilt empty before CreaDettaglioDocumento fills it; a false result
            // from that call stops the print.
            ListaConti = new ObservableCollection<ContiHotel>();
            if (CreaDettaglioDocumento(swanteprima) == false)
                return;

            // A bonus amount requires an intestatario, a fiscal code and the bonus code, checked
            // in that order.
            if (!FunzioniNumeriche.IsNullOrZero(CassaCorrente.ImportoBonus))
            {
                if (CassaCorrente.IdAnagraficaIntestatario == null)
                {
                    MessageBox.Show("Impostare un'anagrafica!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }

                if (string.IsNullOrEmpty(CassaCorrente.Intestatario.CodiceFiscale))
                {
                    MessageBox.Show("Impostare il codice fiscale in presenza di bonus vacanza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    if (CassaCorrente.NumeroDocumento != 0)
                    {
                        // When the fiscal code is missing but a number has already been assigned,
                        // that number is handed back through ScalaNumerazione and cleared, so the
                        // next attempt asks for a new one.
                        int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
                        Strutturericettive strutturaricettiva = StrutturaCorrente;
                        // In this case the numbering is handed back against the structure with Id
                        // 1, and the record is moved to that structure, instead of the current
                        // one.
                        if (InfoGlobali.LicenzaUso == "833" && StrutturaCorrente.Id == 2 && CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.IdReparto == idsoggiorno) != null)
                        {
                            strutturaricettiva = ListaStrutture.FirstOrDefault(x => x.Id == 1);
                            CassaCorrente.IdStrutturaRicettiva = 1;
                        }
                        Varie.ScalaNumerazione("CASSA", strutturaricettiva.CodiceAzienda, strutturaricettiva.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);
                        CassaCorrente.NumeroDocumento = 0;
                    }
                    return;
                }

                if (String.IsNullOrEmpty(CassaCorrente.CodiceBonus))
                {
                    MessageBox.Show("Impostare il codice univoco del bonus vacanza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
            }

            // A false ControlloDocumento result only asks for confirmation; deferred records and
            // previews skip this check.
            if (CassaCorrente.swDifferito != true && swanteprima == false && ControlloDocumento() == false)
                if (MessageBox.Show("Proseguo con la stampa del documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

            if (CassaCorrente.swDifferito == true)
            {
                //elimino eventuali note di caparra fiscali
                foreach (ContiHotel conto in ListaConti)
                {
                    // Everything up to and including the first "Euro" is cut from the note. For
                    // example, "A detrarre caparra Euro 50,00" becomes " 50,00". A note without
                    // "Euro" is cleared.
                    if (String.IsNullOrEmpty(conto.Note1) == false && conto.Note1.Contains("A detrarre caparra"))
                    {
                        int posizione = conto.Note1.IndexOf("Euro");
                        if (posizione >= 0)
                        {
                            posizione += 4;
                            conto.Note1 = conto.Note1.Substring(posizione, (conto.Note1.Length - posizione));
                        }
                        else
                            conto.Note1 = String.Empty;
                    }
                }
                // The notes of the first account are copied onto the till record.
                var tmpConto = ListaConti.FirstOrDefault();
                CassaCorrente.Note1 = tmpConto.Note1;
                CassaCorrente.Note2 = tmpConto.Note2;
                CassaCorrente.Note3 = tmpConto.Note3;
                CassaCorrente.Note4 = tmpConto.Note4;
            }

            // Only the first account carries the window flag, and it gets the working date when it
            // has no document date.
            ListaConti[0].swFinestra = swstampafinestra;
            // Sets the global current-structure id from the record before any print routine runs.
            InfoGlobali.IdStrutturaRicettivaCorrente = CassaCorrente.IdStrutturaRicettiva;
            if (FunzioniNumeriche.IsNullOrZero(ListaConti[0].DataDocumento))
                ListaConti[0].DataDocumento = DatiGeneraliHotel.DataLavoro;

            // Non-RF types keep "RF" and go to the default StampaDocumento branch. An RF on
            // sezionale 9, or one printed to a window, becomes "DC". Otherwise the structure
            // setting decides, falling back by year: with an empty setting, working year 2019
            // gives "RF" and 2020 or later gives "SC".
            String tmpDoc = "RF";
            if (CassaCorrente.TipoDocumento == "RF")
            {
                if (CassaCorrente.Sezionale == 9 | swstampafinestra == true)
                    tmpDoc = "DC";
                else
                {
                    tmpDoc = StrutturaCorrente.TipoStampaCorrispettivi;
                    if (String.IsNullOrEmpty(tmpDoc))
                    {
                        if (DatiGeneraliHotel.DataLavoro.Year < 2020)
                            tmpDoc = "RF";
                        else
                            tmpDoc = "SC";
                    }
                }
            }

            // A non-deferred receipt with any negative taxable VAT line is refused, and its number
            // is handed back.
            if (tmpDoc == "SC" || tmpDoc == "CS")
            {
                if(CassaCorrente.swDifferito != true && CassaCorrente.ListaIva.FirstOrDefault(x=>x.Imponibile < 0)!= null)
                {
                    MessageBox.Show("ATTENZIONE! Scontrino con imponibile negativo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    AbortisciConto();
                    return;
                }
            }

            // rispostart stays null in the "DC" and default branches and is passed to
            // AggiornaCassa like that.
            rispostart = null;
            switch (tmpDoc)
            {
                case "SC":
                case "CS":
                    // "CS" selects the reduced receipt routine; "SC" uses the full one.
                    String nomemetodo = "StampaScontrinoRT";
                    if (tmpDoc == "CS")
                        nomemetodo = "StampaScontrinoRidottoRT";

                    CassaCorrente.swPdf = swPdf;

                    // With no deposit, or with an unpaid corrispettivo, the receipt is printed
                    // with the payments as they are; otherwise confirmatory deposits are merged in
                    // for the print.
                    if (FunzioniNumeriche.IsNullOrZero(CassaCorrente.CaparraDeposito) || !FunzioniNumeriche.IsNullOrZero(CassaCorrente.CorrispettivoNonPagato))
                        ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)CassaCorrente, "Hotel.ContoHotel", nomemetodo, out rispostart);
                    else
                    {
                        //aggiorno incassi con le caparre confirmatorie
                        ObservableCollection<Cassaincassi> listaincassioriginali = new ObservableCollection<Cassaincassi>(CassaCorrente.ListaIncassi);
                        // Each "CP" advance adds its amount to the payment of the same type. For
                        // example, cash 100 plus a 50 deposit paid in cash prints as cash 150. If
                        // no payment of that type exists, a copy of the deposit's payment with
                        // value 0 is appended first.
                        foreach (var caparra in CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento == "CP"))
                        {
                            Cassaincassi incassocaparra = provider.GetIncassiCaparra(caparra.CassaAcconto.Id);
                            var tmpincasso = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.IdTipoIncasso == incassocaparra.IdTipoIncasso);

                            if (tmpincasso == null)
                            {
                                tmpincasso = incassocaparra.Clone() as Cassaincassi;
                                tmpincasso.TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == incassocaparra.IdTipoIncasso);
                                // A deposit payment type not found in ListaTipiIncasso is treated
                                // as cash.
                                if (tmpincasso.TipoIncasso == null)
                                    tmpincasso.TipoIncasso = TipoIncassoContanti;
                                tmpincasso.Valore = 0;
                                CassaCorrente.ListaIncassi.Add(tmpincasso);
                            }
                            tmpincasso.Valore += caparra.Importo;
                        }
                        ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)CassaCorrente, "Hotel.ContoHotel", nomemetodo, out rispostart);
                        // The list is replaced by a collection of the items captured before the
                        // loop, so the appended copies drop out of it.
                        CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>(listaincassioriginali);
                    }
                    // A non-empty Risposta counts as a printer failure: the number is handed back
                    // and the till is not updated.
                    if (String.IsNullOrEmpty(rispostart.Risposta) == false)
                    {
                        AbortisciConto();
                        return;
                    }
                    AcquisisciDatiScontrino(rispostart);

                    // When internal copies are enabled, a commercial document is printed as well
                    // as the receipt.
                    if (DatiGeneraliHotel.swContoCopiaInterna == true)
                        ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                    break;
                case "DC":
                    ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                    break;
                default:
                    ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumento");
                    break;
            }

            // A preview never updates the till.
            if (swanteprima == false)
                AggiornaCassa(rispostart);
        }

        /// <summary>
        /// Does nothing when the response has no receipt number. Otherwise NumeroFiscale joins
        /// receipt, closure and serial number, for example "15", "120" and "X1" give "15-120-X1",
        /// and this value is written to every account.
        /// </summary>
        private void AcquisisciDatiScontrino(RispostaRT rispostart)
        {
            if (string.IsNullOrEmpty(rispostart.NrScontrino) == false)
            {
                CassaCorrente.NumeroScontrino = Convert.ToInt32(rispostart.NrScontrino);
                CassaCorrente.NumeroChiusuraRegCassa = Convert.ToInt32(rispostart.NrChiusura);
                CassaCorrente.MatricolaRegCassa = rispostart.Matricola;
                CassaCorrente.NumeroFiscale = rispostart.NrScontrino + "-" + rispostart.NrChiusura + "-" + rispostart.Matricola;
                // A rounding of 0.02 raises ScontoCassa by 0.02 and lowers NettoAPagare and the
                // first payment by 0.02 each.
                if (!FunzioniNumeriche.IsNullOrZero(rispostart.Arrotondamento))
                {
                    CassaCorrente.ScontoCassa = FunzioniNumeriche.AggiungiValore(CassaCorrente.ScontoCassa, rispostart.Arrotondamento);
                    CassaCorrente.NettoAPagare = FunzioniNumeriche.SottraiValore(CassaCorrente.NettoAPagare, rispostart.Arrotondamento);
                    CassaCorrente.ListaIncassi[0].Valore -= FunzioniNumeriche.ToDecimal(rispostart.Arrotondamento);
                }
                foreach (ContiHotel conto in ListaConti)
                    conto.Scontrino = CassaCorrente.NumeroFiscale;
            }
        }

        /// <summary>
        /// Hands the number back against StrutturaCorrente and the record's current sezionale and
        /// document type, then clears it.
        /// </summary>
        private void AbortisciConto()
        {
            Varie.ScalaNumerazione("CASSA", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);
            CassaCorrente.NumeroDocumento = 0;
        }
    }
}
