/*
 * Prepares and prints the fiscal document for a point-of-charge sale and links the sale to a room
 * guest or an entity. CreaCassaCorrente turns the items in ListaOrdinato into charge rows and
 * builds a new RF cassa in ParametriGestioneCorrente.CassaCorrente. StampaDocumento then checks
 * that cassa, may take cash through the automatic cash module, and prints through either the RT
 * receipt path or the restaurant document path. After an RT print, AcquisisciDatiScontrino copies
 * the receipt numbers into the cassa and accounts, and AggiornaDatiRT can store them; a print
 * answered with an error goes through AbortisciConto. ControllaCamera and ControllaEntita each
 * pick a charge target, clear the other kind, and record the choice through
 * ImpostaCameraEntitaTavoliGestione.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

using Libreria;
using Libreria.Filtri;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns false without printing when a check fails, when the automatic cash payment is
        /// refused, or when the RT printer answers with an error; returns true once a document has
        /// gone to either print path.
        /// </summary>
        internal bool StampaDocumento()
        {
            // Invoices (FT) and RF documents need a non-zero sezionale and a non-zero cash
            // register number; both are checked before any payment or printing happens.
            if ((ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "FT" || ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "RF") && ParametriGestioneCorrente.CassaCorrente.Sezionale == 0)
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }


            if ((ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "FT" || ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "RF") && ParametriGestioneCorrente.CassaCorrente.NumeroCassa == 0)
            {
                MessageBox.Show("ATTENZIONE! numero cassa non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }


            string TipoStampaFC = "SC";
            // TipoStampaFC picks the print path below: "SC" or "CS" go to the RT receipt, and any
            // other value, including empty, goes to the restaurant document. For IC or RF outside
            // sezionale 9 the value comes from the structure's setting; when that setting is
            // blank, the work date decides, e.g. a work date in 2019 gives "RF" and one in 2020 or
            // later gives "SC". All other documents get an empty value.
            if ((ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "IC" || ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "RF") && ParametriGestioneCorrente.CassaCorrente.Sezionale != 9)
            { // ScontrinoFiscale
                TipoStampaFC = ParametriGestioneCorrente.StrutturaRicettivaCorrente.TipoStampaCorrispettivi;
                if (string.IsNullOrEmpty(TipoStampaFC))
                {
                    if (ParametriGestioneCorrente.DataLavoro.Year < 2020)
                        TipoStampaFC = "RF";
                    else
                        TipoStampaFC = "SC";
                }
            }
            else
                TipoStampaFC = string.Empty;

            //controllo azione go stop vendite
            if (Varie.controlloattivazionemodulo(65, DateTime.Today)==true && ParametriGestioneCorrente.CassaCorrente.NumeroDocumento==0 && ParametriGestioneCorrente.CassaCorrente.swDifferito!=true && ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso.swContanti == true).FirstOrDefault()!=null )
            {
                
                // Runs only when module 65 is active today, the cassa has no document number yet,
                // it is not deferred and it holds a cash payment. The value of the first cash
                // payment goes to GestioneCassaAutomatica.EffettuaPagamento, and a false result
                // stops before anything reaches the printer. AbortisciConto resets NumeroDocumento
                // to 0, so a retry after an aborted receipt meets this condition again.
                var incassocontanti = ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso.swContanti == true).FirstOrDefault().Valore;
                if (!(LibreriaHotel.GestioneCassaAutomatica.EffettuaPagamento(incassocontanti)))
                    return false;
            }


            // rispostaRT receives the out result of the RT call. RispostaRT is the property that
            // AcquisisciDatiScontrino and AggiornaDatiRT read, so it is replaced with a fresh
            // object first and then filled by copying properties after the call.
            LibreriaModelStampe.Model.RispostaRT rispostaRT = null;

            

            RispostaRT = new LibreriaModelStampe.Model.RispostaRT();
            if (TipoStampaFC == "SC" || TipoStampaFC == "CS" )
            {
                // imposto lo sconto a 0 per evitare errore 
                if (ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero() == false && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == false)
                {
                    // This only happens when a percentage discount is set and the discount is not
                    // meant to be shown separately; swCalcolaTotaliSconto is turned off together
                    // with the zeroing.
                    ParametriGestioneCorrente.CassaCorrente.swCalcolaTotaliSconto = false;
                    ParametriGestioneCorrente.CassaCorrente.Sconto = 0;
                }

                // The RT receipt is printed by a method looked up through
                // ControlloPersonalizzazioni from the names "Hotel.ContoHotel" and
                // "StampaScontrinoRT", with the cassa passed as dynamic.
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)ParametriGestioneCorrente.CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRT", out rispostaRT);
                GestioneDB.CopiaProprieta(rispostaRT, RispostaRT);

                // A non-empty Risposta is treated as an error. The message is logged,
                // NumeroFiscale is set to what Varie.GetSezionale returns for the SEZIONALI series
                // of this sezionale, and the document number is released through AbortisciConto
                // before returning false.
                if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                {
                    Varie.RegistraLogOperazione("gestionepuntiaddebito",RispostaRT.Risposta);
                    ParametriGestioneCorrente.CassaCorrente.NumeroFiscale = Varie.GetSezionale("SEZIONALI", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, 0, ParametriGestioneCorrente.CassaCorrente.Sezionale, string.Empty, true);
                    AbortisciConto();
                    return false;
                }

                // Reached only when Risposta is empty, so receipt data is copied only from a print
                // that returned no error text.
                AcquisisciDatiScontrino();
            }
            else
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoRistorante", "StampaDocumento");

            return true;
            
        }

        /// <summary>
        /// Changes nothing when no receipt number came back. Otherwise NrScontrino and NrChiusura
        /// are parsed with Convert.ToInt32, so non-numeric text in either raises a FormatException.
        /// </summary>
        private void AcquisisciDatiScontrino()
        {
            if (string.IsNullOrEmpty(RispostaRT.NrScontrino)==false)
            {

                ParametriGestioneCorrente.CassaCorrente.NumeroScontrino = Convert.ToInt32(RispostaRT.NrScontrino);
                ParametriGestioneCorrente.CassaCorrente.NumeroChiusuraRegCassa = Convert.ToInt32(RispostaRT.NrChiusura);
                ParametriGestioneCorrente.CassaCorrente.MatricolaRegCassa = RispostaRT.Matricola;
                // e.g. NrScontrino "12", NrChiusura "7" and Matricola "X1" give "12-7-X1".
                ParametriGestioneCorrente.CassaCorrente.NumeroFiscale = RispostaRT.NrScontrino + "-" + RispostaRT.NrChiusura + "-" + RispostaRT.Matricola;
                // A rounding returned by the printer is moved into the discount: with NettoAPagare
                // 10.03 and Arrotondamento 0.03, ScontoCassa grows by 0.03, NettoAPagare becomes
                // 10.00 and the first incasso drops by 0.03. At least one entry must exist in
                // ListaIncassi here.
                if (!RispostaRT.Arrotondamento.IsNullOrZero())
                {
                    ParametriGestioneCorrente.CassaCorrente.ScontoCassa = ParametriGestioneCorrente.CassaCorrente.ScontoCassa.AggiungiValore(RispostaRT.Arrotondamento);
                    ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.SottraiValore(RispostaRT.Arrotondamento);
                    ParametriGestioneCorrente.CassaCorrente.ListaIncassi[0].Valore = ParametriGestioneCorrente.CassaCorrente.ListaIncassi[0].Valore - RispostaRT.Arrotondamento.ToDecimal();
                }

                // Every account gets the same fiscal number as its Scontrino, which ties all of
                // them to this one receipt.
                foreach (var cc in ListaConti)
                    cc.Scontrino = ParametriGestioneCorrente.CassaCorrente.NumeroFiscale;
            }
        }

        /// <summary>
        /// Stores the RT answer only for RF documents, keyed by "H", the cassa Id, the document
        /// date and the sezionale, and then reads the record back with LeggiRT. It depends on
        /// RispostaRT having been filled by StampaDocumento; nothing is stored when no receipt
        /// number came back.
        /// </summary>
        internal void AggiornaDatiRT()
        {
            if (ParametriGestioneCorrente.CassaCorrente.TipoDocumento=="RF" && string.IsNullOrEmpty(RispostaRT.NrScontrino) == false)
            { //solo per le ricevute
                LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("H", ParametriGestioneCorrente.CassaCorrente.Id, ParametriGestioneCorrente.CassaCorrente.DataDocumento, Convert.ToInt32(ParametriGestioneCorrente.CassaCorrente.Sezionale), RispostaRT);
                var datirt = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", ParametriGestioneCorrente.CassaCorrente.Id);
            }
        }

        /// <summary>
        /// Passes the assigned document number, with its year, sezionale and document type, to
        /// Varie.ScalaNumerazione for the "CASSA" series, and only then sets it to 0, because the
        /// call needs the number before it is cleared.
        /// </summary>
        private void AbortisciConto()
        {
            Varie.ScalaNumerazione("CASSA", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita,
                                   ParametriGestioneCorrente.CassaCorrente.DataDocumento.Year,
                                   ParametriGestioneCorrente.CassaCorrente.Sezionale, ParametriGestioneCorrente.CassaCorrente.TipoDocumento,
                                   ParametriGestioneCorrente.CassaCorrente.NumeroDocumento);
            ParametriGestioneCorrente.CassaCorrente.NumeroDocumento = 0;
        }

        /// <summary>
        /// Rebuilds ListaComandeTutte from ListaOrdinato and replaces CassaCorrente with a new RF
        /// cassa, so any earlier cassa and its lists are discarded.
        /// </summary>
        private void CreaCassaCorrente()
        {
            // preparo la strutture addebiti 
            ListaComandeTutte = new ObservableCollection<Model.Addebiti>();
            foreach (var com in ListaOrdinato)
            {
                // Each ordered item becomes one Addebiti row of kind "C" whose Id reuses the order
                // Id; both the charge date and the supply date take the work date.
                Model.Addebiti ad = new Model.Addebiti();

                ad.Addebito = "C";
                ad.Id = com.Id;
                // A room guest takes precedence; without one the charge goes to the current entity
                // and inherits bridator exclusion from production.
                if (ParametriGestioneCorrente.OspiteCamera != null)
                    ad.IdPrenotazioniComponenti = ParametriGestioneCorrente.OspiteCamera.Id;
                else
                {
                    ad.IdPrenotazioniComponenti = ParametriGestioneCorrente.EntitaCorrente.Id;
                    if (ParametriGestioneCorrente.EntitaCorrente.swEscludiProduzione == true)
                        ad.swEscludiProduzione = true;
                }
                ad.IdServizi = com.Servizio.IdServizio;
                ad.DescrizioneServizio = com.Servizio.DescrizioneServizio;
                ad.DescrizioneServizioPerStampa = com.Servizio.DescrizioneServizioPerStampa;
                ad.CodiceIvaServizio = com.Servizio.CodiceIvaServizio;
                ad.IdReparto = parametrigestionecorrente.RepartoCorrente.Id;
                ad.Utente = InfoGlobali.CodiceUtente;
                ad.DataOraRegistrazione = DateTime.Now;
                ad.DataAddebito = parametrigestionecorrente.DataLavoro;
                ad.DataErogazione = parametrigestionecorrente.DataLavoro;
                ad.Quantita = com.Quantita;
                ad.Valore = com.Prezzo;
                ad.Sconto = com.Sconto;
                // The voucher number is stored as text on every row.
                ad.Buono = parametrigestionecorrente.NumeroBuono.ToString();

                ListaComandeTutte.Add(ad);
            }

            // Creo la cassa corrente 
            ParametriGestioneCorrente.CassaCorrente = new Model.Cassa();
            ParametriGestioneCorrente.CassaCorrente.ListaDettaglio = new ObservableCollection<Model.Cassadettaglio>();
            ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Model.Cassaincassi>();
            ParametriGestioneCorrente.CassaCorrente.ListaIva = new ObservableCollection<Model.Cassaiva>();
            ParametriGestioneCorrente.CassaCorrente.ListaAcconti = new ObservableCollection<Model.Cassaacconti>();

            // DataDocumento starts at the work date. With swChiusuraMezzanotte set and today's
            // date already past it, one day is added: a work date of the 10th printed on the 11th
            // gives the 11th. Only one day is ever added, however large the gap.
            ParametriGestioneCorrente.CassaCorrente.DataDocumento = ParametriGestioneCorrente.DataLavoro;
            if (ParametriGestioneCorrente.DGRistoCorrente.swChiusuraMezzanotte == true)
            {
                if (DateTime.Now.Date > ParametriGestioneCorrente.CassaCorrente.DataDocumento)
                    ParametriGestioneCorrente.CassaCorrente.DataDocumento = ParametriGestioneCorrente.CassaCorrente.DataDocumento.AddDays(1);
            }

            ParametriGestioneCorrente.CassaCorrente.TipoDocumento = "RF";
            ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = "RICEVUTA FISCALE";
            // Sezionale and NumeroCassa come from the current resource when it sets them.
            // Otherwise sezionale 1 is used, and the workstation's NumeroCassa (or 1 when that is
            // null), so the non-zero checks in StampaDocumento pass.
            if (!ParametriGestioneCorrente.RisorsaCorrente.Sezionale.IsNullOrZero())  //sezionale x Risorsa
                ParametriGestioneCorrente.CassaCorrente.Sezionale = (byte)ParametriGestioneCorrente.RisorsaCorrente.Sezionale.Value;
            if (!ParametriGestioneCorrente.RisorsaCorrente.Cassa.IsNullOrZero()) //cassa x Risorsa
                ParametriGestioneCorrente.CassaCorrente.NumeroCassa = (byte)ParametriGestioneCorrente.RisorsaCorrente.Cassa.Value;

            if (ParametriGestioneCorrente.CassaCorrente.Sezionale.IsNullOrZero())
                ParametriGestioneCorrente.CassaCorrente.Sezionale = 1;
            if (ParametriGestioneCorrente.CassaCorrente.NumeroCassa.IsNullOrZero())
                ParametriGestioneCorrente.CassaCorrente.NumeroCassa = InfoGlobali.NumeroCassa==null?(byte)1:(byte)InfoGlobali.NumeroCassa;  //inserisco il numero cassa corrente

            ParametriGestioneCorrente.CassaCorrente.IdStrutturaRicettiva = ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id;
            ParametriGestioneCorrente.CassaCorrente.TipoCalcolo = "D";
            ParametriGestioneCorrente.CassaCorrente.Provenienza = "R";
            ParametriGestioneCorrente.CassaCorrente.Addebito = "C";
            ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = 0;
            ParametriGestioneCorrente.CassaCorrente.TotalePortate = 0;

            ParametriGestioneCorrente.CassaCorrente.ListaAddebiti = new ObservableCollection<Model.Addebiti>();
            foreach (var addeb in  ListaComandeTutte)
            {
                // Rows with a zero or missing quantity or price are still added to ListaAddebiti
                // but are not counted. Sconto is subtracted per unit, so 2 × (10 − 1) adds 18.
                // TotaleComplessivo is reassigned on every pass and ends equal to TotalePortate.
                if ( !(addeb.Quantita.IsNullOrZero()) && !(addeb.Valore.IsNullOrZero()))
                    ParametriGestioneCorrente.CassaCorrente.TotalePortate += (addeb.Quantita * (addeb.Valore - addeb.Sconto));  //x aggiornare il totale in base anche allo sconto

                ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = ParametriGestioneCorrente.CassaCorrente.TotalePortate;
                ParametriGestioneCorrente.CassaCorrente.ListaAddebiti.Add(addeb);
            }

            // The net amount starts equal to the total; AcquisisciDatiScontrino may later subtract
            // a printer rounding from it.
            ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo;

         
            // The receipt lottery code is copied only when one has been entered.
            if (!string.IsNullOrEmpty(LotteriaScontriniCodice))
                ParametriGestioneCorrente.CassaCorrente.CodiceLotteria = LotteriaScontriniCodice;
        }

        /// <summary>
        /// Returns true only when CameraCorrente holds exactly one guest, any confirmation asked is
        /// accepted, and the charge has been routed. With several guests it opens the selection
        /// page and returns false; SelezionaOspiteCamera performs the remaining steps for an
        /// OspiteCamera that is already set.
        /// </summary>
        internal bool ControllaCamera()
        {
            if (string.IsNullOrEmpty(ParametriGestioneCorrente.CameraCorrente))
                return false;

            // The loaded guests are kept in ListaOspitiCamera even when the method then returns
            // false.
            ObservableCollection<Model.Ospiti> ospiti = provider.CaricaCameraOspiti(ParametriGestioneCorrente);
            ParametriGestioneCorrente.ListaOspitiCamera = ospiti;
            if (ospiti.Count() == 0)
            {
                MessageBox.Show("Attenzione non esistono ospiti in questa camera.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return false;
            }
            else if(ospiti.Count()>1)
            {
                // case standard
                InfoPage.VediPage<UCGestionePuntiAddebitoSelezionaOspite>(ListaUC, this);
                return false;

            }

            // standard nessun handling particolare
            ParametriGestioneCorrente.OspiteCamera = ParametriGestioneCorrente.ListaOspitiCamera.FirstOrDefault();

            // For licence codes 84, 615 and 268 the user must confirm the guest and the room, and
            // the dialog defaults to No.
            if (InfoGlobali.LicenzaUso == "84" || InfoGlobali.LicenzaUso == "615" || InfoGlobali.LicenzaUso=="268")
            {
                if (MessageBox.Show("Confermi l'addebito all'ospite "+Environment.NewLine+ParametriGestioneCorrente.OspiteCamera.Descrizione+" nella camera " + ParametriGestioneCorrente.OspiteCamera.Codice + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return false;
            }
                

            // Blocked charges only produce a notice; the charge still goes ahead.
            if(ParametriGestioneCorrente.OspiteCamera.swBloccoAddebiti)
                MessageBox.Show("Attenzione per questo ospite risultano bloccati gli addebiti.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,MessageBoxImage.Information);
            // Restaurant points store the guest as the table target, described as room code,
            // arrangement and name; other points go straight to GestioneStampaAddebito(true).
            if (ParametriGestioneCorrente.swRistorante )  // se il pos e' ristorante allora controllo l'associazione del tavolo
               ImpostaCameraEntitaTavoliGestione(ParametriGestioneCorrente.OspiteCamera.Id, ParametriGestioneCorrente.OspiteCamera.Codice.Trim()+" "+ParametriGestioneCorrente.OspiteCamera.Arrangiamento.Trim()+"-" + ParametriGestioneCorrente.OspiteCamera.Descrizione);
            else
                GestioneStampaAddebito(true);

            // Clearing EntitaCorrente leaves a single charge target, and CreaCassaCorrente would
            // use OspiteCamera first in any case.
            ParametriGestioneCorrente.EntitaCorrente = null;
            return true;
        }

        /// <summary>
        /// Continues with an OspiteCamera that is already chosen, using the same blocked-charge
        /// notice and routing as ControllaCamera. It differs in three ways: there is no licence
        /// confirmation, the description leaves out the arrangement, and Esci(1) is called after
        /// the table is set on restaurant points.
        /// </summary>
        public void SelezionaOspiteCamera()
        {
            if (ParametriGestioneCorrente.OspiteCamera.swBloccoAddebiti)
                MessageBox.Show("Attenzione per questo ospite risultano bloccati gli addebiti.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            if (ParametriGestioneCorrente.swRistorante)
            {  // se il pos e' ristorante allora controllo l'associazione del tavolo
                ImpostaCameraEntitaTavoliGestione(ParametriGestioneCorrente.OspiteCamera.Id, ParametriGestioneCorrente.OspiteCamera.Codice.Trim() + "-" + ParametriGestioneCorrente.OspiteCamera.Descrizione);
                Esci(1);
            }
            else 
                GestioneStampaAddebito(true);
        }

        /// <summary>
        /// Routes the charge to EntitaCorrente. Points of type "P" use the table association even
        /// when they are not restaurants. The room and guest are cleared afterwards, so
        /// CreaCassaCorrente charges the entity and carries over its swEscludiProduzione flag.
        /// </summary>
        internal bool ControllaEntita()
        {
            if (ParametriGestioneCorrente.EntitaCorrente == null)
                return false;

            if(ParametriGestioneCorrente.swRistorante || ParametriGestioneCorrente.PuntoAddebitoCorrente.Tipo=="P" )  // se il pos e' ristorante allora controllo l'associazione del tavolo
                   ImpostaCameraEntitaTavoliGestione(ParametriGestioneCorrente.EntitaCorrente.Id, ParametriGestioneCorrente.EntitaCorrente.Descrizione);
            else
                GestioneStampaAddebito(true);
            ParametriGestioneCorrente.CameraCorrente = null;
            ParametriGestioneCorrente.OspiteCamera = null;
            return true;
        }

        /// <summary>
        /// An id of 0 is stored as null. The updated record is saved at once through
        /// provider.AggiornaGestionePuntiAddebito.
        /// </summary>
        private void ImpostaCameraEntitaTavoliGestione(int idprenotazionicomponenti, string descrizionecameraentita)
        {
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti = idprenotazionicomponenti;
            if (idprenotazionicomponenti == 0)
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti = null;
            ParametriGestioneCorrente.DescrizioneCameraEntita = descrizionecameraentita;

            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
        }
    }
}
