/*
 * Prints the current cash document, choosing the data and print method from its type code. It
 * first checks the sezionale, then may assign a number and, for cash payments, run an automatic
 * payment. For OC, ID and CP it builds one print record from CassaCorrente and passes it by name
 * to ControlloPersonalizzazioni.RichiamoMetodo. For RF, FT, NC and IC it fills ListaConti through
 * CreaDettaglioDocumento and picks a print path from tipostampacorrispettivi. The SC and CS paths
 * call an RT print method, copy its reply into RispostaRT, and either abort with AbortisciConto or
 * store the receipt data through AcquisisciDatiScontrino.
 */
using System;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using CassaHotel.Model;
using LibreriaModelStampe.Model;
using Libreria;
using LibreriaStampe;
using CassaHotel.DataAccess;
using GestioneAnagrafica.DataAccess;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// swstampafinestra marks a window print and, for RF, forces the DC path. swanteprima marks
        /// a preview, which skips the automatic payment, the already-printed confirmation and the
        /// final editing lock.
        /// </summary>
        internal void StampaDocumento(bool swstampafinestra, bool swanteprima)
        {
            // A null or zero ContoSezionaleMax turns the limit off. With a max of 3, sezionale 5
            // is rejected. FT with sezionale 9 is rejected whatever the max is.
            if ((!FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.ContoSezionaleMax) && CassaCorrente.Sezionale > DatiGeneraliHotel.ContoSezionaleMax) ||
                (CassaCorrente.TipoDocumento == "FT" && CassaCorrente.Sezionale == 9))
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Stored in the global info before any numbering or printing call in this method runs.
            Libreria.InfoGlobali.IdStrutturaRicettivaCorrente = CassaCorrente.IdStrutturaRicettiva;
            // A year below 2000 falls back to the working date's year, for example the year 1 of
            // an unset DateTime. This year is used only as a numbering key.
            int anno = CassaCorrente.DataDocumento.Year;
            if (anno < 2000)
                anno = DatiGeneraliHotel.DataLavoro.Year;

            switch (CassaCorrente.TipoDocumento)
            {
                case "OC":
                    // Only an unnumbered document gets a number. The counter is keyed by "CASSA",
                    // company, activity, year, sezionale and document type.
                    if (CassaCorrente.NumeroDocumento == 0)
                        CassaCorrente.NumeroDocumento = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, true);
                    // The print method receives a list holding this single record built from the
                    // current document, guest, structure and the source payment type.
                    ObservableCollection<LibreriaModelStampe.Model.CassaHotel> ListaDati = new ObservableCollection<LibreriaModelStampe.Model.CassaHotel>();
                    LibreriaModelStampe.Model.CassaHotel cassa = new LibreriaModelStampe.Model.CassaHotel();
                    cassa.swFinestra = swstampafinestra;
                    cassa.NomeStruttura = StrutturaFiltro.Descrizione;
                    cassa.IntestazioneDocumento = OspiteCorrente.Descrizione;
                    cassa.DataDocumento = CassaCorrente.DataDocumento;
                    cassa.NumeroDocumento = CassaCorrente.NumeroDocumento;
                    cassa.LuogoDocumento = StrutturaFiltro.ComuneSede;
                    cassa.Camera = CassaCorrente.Camera;
                    cassa.Descrizione01 = TipoIncassoDa.Descrizione;
                    cassa.Importo01 = CassaCorrente.TotaleDocumento;
                    ListaDati.Add(cassa);
                    ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDati, "Hotel.CassaHotel", "StampaDocumentoOC");
                    break;
                case "RF":
                case "FT":
                case "NC":
                case "IC":
                    // The automatic payment runs only when all of these hold: module 65 is active
                    // today, the document has no number yet, this is not a preview, the document
                    // is not deferred (null counts as not deferred), and at least one payment line
                    // is cash. Only the first cash line's value is sent.
                    if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true && CassaCorrente.NumeroDocumento == 0 && swanteprima == false 
                        && (CassaCorrente.swDifferito == null || CassaCorrente.swDifferito == false) && 
                        CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true) != null)
                    {
                        decimal importopagato = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true).Valore;
                        // A credit note sends the amount negated, so 50 becomes -50. If the
                        // payment fails, the method returns before anything is printed or
                        // numbered.
                        if (CassaCorrente.TipoDocumento == "NC")
                            importopagato *= -1;
                        if (LibreriaHotel.GestioneCassaAutomatica.EffettuaPagamento(importopagato) == false)
                            return;
                    }
                        
                    // Only RF is remapped below. FT and NC keep their own code and reach the
                    // default print branch. IC skips the switch entirely.
                    string tipostampacorrispettivi = CassaCorrente.TipoDocumento;
                    if (CassaCorrente.TipoDocumento == "RF")
                    {
                        // Sezionale 9 or a window print always gives DC. Otherwise the structure's
                        // setting is used, and an empty setting gives RF before working year 2020
                        // and SC from 2020 on.
                        if (CassaCorrente.Sezionale == 9 || swstampafinestra == true)
                            tipostampacorrispettivi = "DC";
                        else
                        {
                            tipostampacorrispettivi = StrutturaFiltro.TipoStampaCorrispettivi;
                            if (string.IsNullOrEmpty(tipostampacorrispettivi)) 
                            {
                                if (DatiGeneraliHotel.DataLavoro.Year < 2020)
                                    tipostampacorrispettivi = "RF";
                                else
                                    tipostampacorrispettivi = "SC";
                            }
                        }
                    }                        

                    // swRistamp is set only for a numbered RF printed through a non-RF path
                    // outside window and preview. It makes SC print just the commercial document,
                    // makes CS skip the RT receipt, and lifts the negative-imponibile block.
                    bool swRistamp = false;
                    if (swstampafinestra == false && swanteprima == false && CassaCorrente.NumeroDocumento != 0)
                    {
                        if (CassaCorrente.TipoDocumento == "RF" && tipostampacorrispettivi != "RF")
                            swRistamp = true;
                        // The default button is No, so a plain confirmation stops the reprint.
                        if (MessageBox.Show("ATTENZIONE! Documento già stampato, confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            return;
                    }

                    // ListaConti is rebuilt on every print before CreaDettaglioDocumento fills it.
                    // ListaConti[0] is read just after, so a successful call must leave at least
                    // one record.
                    ListaConti = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
                    if (CreaDettaglioDocumento(swanteprima) == false)
                        return;
                    // The check covers SC and CS only. Any VAT line with a negative imponibile
                    // stops the print and calls AbortisciConto, unless this is a reprint.
                    if ((tipostampacorrispettivi == "SC" || tipostampacorrispettivi == "CS") && CassaCorrente.ListaIva.FirstOrDefault(x=> x.Imponibile < 0) != null && swRistamp == false)
                    {   //non stampo nessun corrispettivo con importo negativo
                        MessageBox.Show("ATTENZIONE! Scontrino con imponibile negativo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        AbortisciConto();
                        return;
                    }


                    ListaConti[0].swFinestra = swstampafinestra;
                                        
                    // rifrt receives the out reply from the RT print call. The RispostaRT property
                    // is reset before the branches run, so an earlier reply does not remain in it.
                    RispostaRT rifrt = null;
                    RispostaRT = new RispostaRT();
                    if (CassaCorrente.TipoDocumento !="IC")
                    {
                        switch (tipostampacorrispettivi)
                        {
                        case "SC":
                            if (swRistamp == true)
                            {
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                                break;
                            }
                            // The PDF flag is copied from DatiRT before the receipt is sent.
                            CassaCorrente.swPdf = DatiRT.swStampaPdf;
                            // For a partial reversal, NumeroFiscale becomes "RS" + a date + the
                            // source's fiscal number. The date is DatiRT.DataOraStampa when it is
                            // set, otherwise the source document's date, in the culture's short
                            // date format.
                            if (CassaStornoParziale != null)
                            {
                                DateTime datarif = CassaStornoParziale.DataDocumento;
                                if (DatiRT.DataOraStampa != DateTime.MinValue)
                                    datarif = DatiRT.DataOraStampa;
                                CassaCorrente.NumeroFiscale = "RS" + datarif.ToShortDateString() + CassaStornoParziale.NumeroFiscale;
                            }
                            // With no deposit, the document is sent to the RT print as it stands.
                            if (FunzioniNumeriche.IsNullOrZero(CassaCorrente.CaparraDeposito))
                                ControlloPersonalizzazioni.RichiamoMetodo(this, CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRT", out rifrt);
                            else
                            {   //se caparra presente, stampo scontrino con totale apert conto e sub per caparra, senza caparra 
                                //riconciliata
                                ObservableCollection<Cassaincassi> provlistaincassi = new ObservableCollection<Cassaincassi>(CassaCorrente.ListaIncassi);
                                // Only acconti whose linked document is a CP are merged. Each
                                // caparra payment is added to the payment line with the same
                                // IdTipoIncasso, or to a new line when none matches. For example,
                                // an existing card line of 100 plus a card caparra of 30 prints as
                                // 130.
                                foreach (Cassaacconti rec in CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento == "CP"))
                                {
                                    Cassaincassi incassocaparra = provider.GetIncassiCaparra(rec.CassaAcconto.Id);
                                    Cassaincassi incasso = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.IdTipoIncasso == incassocaparra.IdTipoIncasso);
                                    if (incasso == null)
                                    {
                                        // The new line is built from the caparra's payment and
                                        // reset to zero, so only rec.Importo is counted when it is
                                        // added below.
                                        incasso = incassocaparra.Clone() as Cassaincassi;
                                        incasso.TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == incassocaparra.IdTipoIncasso);
                                        if (incasso.TipoIncasso == null)
                                            incasso.TipoIncasso = TipoIncassoContanti; //se è stata riconciliata con codice incasso che non c'è in lista forzo incasso di contanti
                                        incasso.Valore = 0;
                                        CassaCorrente.ListaIncassi.Add(incasso);
                                    }
                                    incasso.Valore += rec.Importo;
                                }
                                // The RT print sees the merged payment list.
                                ControlloPersonalizzazioni.RichiamoMetodo(this, CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRT", out rifrt);
                                // Restores the payment list copied before the caparra lines were
                                // added or increased. The printer then sees the deposit payments,
                                // but the saved document keeps only bridator own payments.
                                CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>(provlistaincassi); 
                            }
                            // The reply is copied into RispostaRT before the error check, so the
                            // property holds it even when the print failed.
                            RispostaRT = new RispostaRT();
                            GestioneDB.CopiaProprieta<RispostaRT, RispostaRT>(rifrt, RispostaRT);
                            // A non-empty Risposta is an RT error, and the account is aborted
                            // before any receipt data is stored.
                            if (string.IsNullOrEmpty(rifrt.Risposta) == false)
                            {
                                AbortisciConto();
                                return;
                            }
                            // Receipt number, closure and serial are stored before the optional
                            // internal copy, so that copy carries the fiscal number.
                            AcquisisciDatiScontrino(rifrt);
                            // The internal copy of the commercial document prints only when
                            // swContoCopiaInterna is set.
                            if (DatiGeneraliHotel.swContoCopiaInterna == true)
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                            break;
                        // Unlike SC, CS never merges deposits, and it always prints the commercial
                        // document, reprints included.
                        case "CS":
                            if (swRistamp == false)
                            {
                                CassaCorrente.swPdf = DatiRT.swStampaPdf;
                                if (CassaStornoParziale != null)
                                {
                                    DateTime datarif = CassaStornoParziale.DataDocumento;
                                    if (DatiRT.DataOraStampa != DateTime.MinValue)
                                        datarif = DatiRT.DataOraStampa;
                                    CassaCorrente.NumeroFiscale = "RS" + datarif.ToShortDateString() + CassaStornoParziale.NumeroFiscale;
                                }

                                // Calls the reduced RT receipt method, with the same reply
                                // handling as SC.
                                ControlloPersonalizzazioni.RichiamoMetodo(this, CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRidottoRT", out rifrt);
                                RispostaRT = new RispostaRT();
                                GestioneDB.CopiaProprieta<RispostaRT, RispostaRT>(rifrt, RispostaRT);
                                if (string.IsNullOrEmpty(rifrt.Risposta) == false)
                                {
                                    AbortisciConto();
                                    return;
                                }
                                AcquisisciDatiScontrino(rifrt);
                            }
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                            break;
                        // DC prints only the commercial document and sends nothing to the RT.
                        case "DC":
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                            break;
                        // Reached by FT, NC, RF printed as "RF", and any other setting value.
                        default:
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumento");
                            break;
                        }
                    }
                    else
                    {
                        // IC builds the register payment list instead of going through an RT
                        // switch.
                        ListaConti[0].ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
                        foreach (var record in CassaCorrente.ListaIncassi)
                        {
                            // A payment type missing from ListaTipiIncassoCompleta, or one whose
                            // register code is null or zero, falls back to code 1. A type with
                            // code 3 and a value of 20 gives TipoIncasso 3 and ImportoIncasso 20.
                            int pagfiscale = 1; //setto default a 1 per codice tipo incasso non presente
                            var rectipoincasso = ListaTipiIncassoCompleta.FirstOrDefault(z => z.Id == record.TipoIncasso.Id);
                            if (rectipoincasso != null && FunzioniNumeriche.IsNullOrZero(rectipoincasso.PagamentoRegistratoreCassa) == false)
                                pagfiscale = rectipoincasso.PagamentoRegistratoreCassa.Value;
                            ListaConti[0].ListaIncassi.Add(new RegistratoreCassaIncasso
                            {
                                TipoIncasso = pagfiscale,
                                ImportoIncasso = record.Valore
                            });
                        }
                        // The IC print method receives ListaConti with the register payments
                        // attached to its first record.
                        LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.CassaHotel", "StampaDocumentoIC");
                    }
                    break;
                case "ID":
                    // The same automatic-payment rule as above applies here, but the amount is
                    // never negated. Numbering comes after the payment, so a failed payment leaves
                    // the document unnumbered.
                    if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true && CassaCorrente.NumeroDocumento == 0 && swanteprima == false
                        && (CassaCorrente.swDifferito == null || CassaCorrente.swDifferito == false) && 
                        CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true) != null)
                    {
                        decimal importopagato = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true).Valore;
                        if (LibreriaHotel.GestioneCassaAutomatica.EffettuaPagamento(importopagato) == false)
                            return;
                    }                       
                    if (CassaCorrente.NumeroDocumento == 0)
                        CassaCorrente.NumeroDocumento = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, true);
                    // The ID record carries only date, number, guest, room and total.
                    ObservableCollection<LibreriaModelStampe.Model.CassaHotel> ListaDati1 = new ObservableCollection<LibreriaModelStampe.Model.CassaHotel>();
                    LibreriaModelStampe.Model.CassaHotel cassa1 = new LibreriaModelStampe.Model.CassaHotel();
                    cassa1.DataDocumento = CassaCorrente.DataDocumento;
                    cassa1.NumeroDocumento = CassaCorrente.NumeroDocumento;
                    cassa1.IntestazioneDocumento = OspiteCorrente.Descrizione;
                    cassa1.Camera = CassaCorrente.Camera;
                    cassa1.Importo01 = CassaCorrente.TotaleDocumento;
                    ListaDati1.Add(cassa1);
                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDati1, "Hotel.CassaHotel", "StampaDocumentoID");
                    break;
                case "CP":
                    // The same payment rule and numbering order as ID apply here.
                    if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true && CassaCorrente.NumeroDocumento == 0 && swanteprima == false
                        && (CassaCorrente.swDifferito == null || CassaCorrente.swDifferito == false) &&
                        CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true) != null)
                    {
                        decimal importopagato = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true).Valore;
                        if (LibreriaHotel.GestioneCassaAutomatica.EffettuaPagamento(importopagato) == false)
                            return;
                    }                    
                    if (CassaCorrente.NumeroDocumento == 0)
                        CassaCorrente.NumeroDocumento = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, true);
                    // Unlike the other types, CP replaces ListaConti with a single record built
                    // here rather than one from CreaDettaglioDocumento.
                    ListaConti = new ObservableCollection<ContiHotel>();
                    LibreriaModelStampe.Model.ContiHotel rec1 = new LibreriaModelStampe.Model.ContiHotel();
                    rec1.DataDocumento = CassaCorrente.DataDocumento;
                    rec1.NumeroDocumento = CassaCorrente.NumeroDocumento;
                    // The heading and first description are set only when an intestatario and a
                    // detail line exist.
                    if (CassaCorrente.Intestatario != null)
                        rec1.Intestazione1 = CassaCorrente.Intestatario.RagionprineVane;
                    if (CassaCorrente.ListaDettaglio.FirstOrDefault() != null)
                        rec1.Descrizione01 = CassaCorrente.ListaDettaglio.FirstOrDefault().Descrizione; 
                    rec1.TotaleDocumento = CassaCorrente.TotaleDocumento;
                    // When the option is on, only the first payment's type is shown.
                    if (DatiGeneraliHotel.swContoStampaIncassi == true)
                    {
                        Cassaincassi incasso = CassaCorrente.ListaIncassi.FirstOrDefault();
                        if (incasso != null)
                            rec1.Descrizione40 = "Modalità di pagamento: " + incasso.TipoIncasso.Descrizione;
                    }
                    // Under licence "758", IdAnagraficaIntestatario must have a value and
                    // ListaIncassi must have at least one line, because .Value and [0] are read
                    // without checks. A subject that is not a natural person also gets its VAT
                    // number line.
                    if (Libreria.InfoGlobali.LicenzaUso == "758")
                    {
                        var anagrafica = GestioneAnagraficaProvider.GetAnagrafica(CassaCorrente.IdAnagraficaIntestatario.Value);
                        if (GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto) == false)
                            rec1.Intestazione2 = "Partita IVA " + anagrafica.PartitaIva;
                        rec1.Intestazione3 = ListaTipiIncassoCompleta.FirstOrDefault(x => x.Id == CassaCorrente.ListaIncassi[0].IdTipoIncasso).Descrizione;
                    }
                    ListaConti.Add(rec1);
                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCP");
                    break;
            }
            // After any real print, including a reprint or a window print, the document and bridator
            // type can no longer be edited. A preview leaves them editable.
            if (swanteprima == false)
            {
                swAbilitaModifica = false;
                swTipoDocumentoModificabile = false;
            }
        }

        /// <summary>
        /// Does nothing when the reply carries no receipt number. NrScontrino and NrChiusura are
        /// parsed as integers.
        /// </summary>
        private void AcquisisciDatiScontrino(RispostaRT rispostart)
        {
            if (string.IsNullOrEmpty(rispostart.NrScontrino) == false)
            {
                CassaCorrente.NumeroScontrino = Convert.ToInt32(rispostart.NrScontrino);
                CassaCorrente.NumeroChiusuraRegCassa = Convert.ToInt32(rispostart.NrChiusura);
                CassaCorrente.MatricolaRegCassa = rispostart.Matricola;
                // The fiscal number joins receipt, closure and serial with dashes. For example,
                // receipt 12 and closure 345 give "12-345-" followed by the serial.
                CassaCorrente.NumeroFiscale = rispostart.NrScontrino + "-" + rispostart.NrChiusura + "-" + rispostart.Matricola;
                // A non-zero rounding from the RT is added to ScontoCassa and taken from
                // NettoAPagare and the first payment line. A rounding of 0.02 raises the discount
                // by 0.02 and lowers both the net and the first payment by 0.02.
                if (FunzioniNumeriche.IsNullOrZero(rispostart.Arrotondamento) == false)
                {
                    CassaCorrente.ScontoCassa = FunzioniNumeriche.AggiungiValore(CassaCorrente.ScontoCassa, rispostart.Arrotondamento);
                    CassaCorrente.NettoAPagare = FunzioniNumeriche.SottraiValore(CassaCorrente.NettoAPagare, rispostart.Arrotondamento);
                    CassaCorrente.ListaIncassi[0].Valore -= FunzioniNumeriche.ToDecimal(rispostart.Arrotondamento);
                }
                // Every account record gets the fiscal number, so commercial documents printed
                // after this call show it.
                foreach (ContiHotel rec in ListaConti)
                    rec.Scontrino = CassaCorrente.NumeroFiscale;
            }
        }
            
    }
}
