/*
 * Finds or creates the bill (Cassa) for a recipient and account number, then runs the bill page
 * buttons: leaving the list or document page, confirming or parking departures, printing, and
 * preparing the document page. ImpostaConto chooses a sezionale and a client id, searches
 * ListaCassa on those keys, and otherwise builds a new Cassa, appends it to ListaCassa and merges
 * room labels. The confirm and park handlers call provider methods, release bookings and end in
 * EsciPageElenco, which reloads recipients and leaves the page. GestioneDocumento must set
 * CassaCorrente before totals, cash and the document page are refreshed, because those work on the
 * current bill.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using System.Text.RegularExpressions;
using System.Data;



using Microsoft.Win32;
using Libreria;
using Conto.Model;
using Conto.DataAccess;
using Controlli;
using System.Windows.Resources;
using GestioneAnagrafica.Model;

using LibreriaHotel;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        //------------------------------------------------------------------------------------------------------------------------
        //CARICAMENTO CONTO
        //------------------------------------------------------------------------------------------------------------------------
        private Cassa ImpostaConto(Destinatari destinatario, byte idconto, string camera, string addebito, byte? sezionale, int? idcliforaddebito)
        {
            // Sezionale precedence: default 1, then the caller's value when non-zero, then
            // SezionaleEsterno when non-zero, then 9 for swNR recipients unless the licence is
            // "756". Example: sezionale 3 with SezionaleEsterno 0 gives 3, and with
            // SezionaleEsterno 5 gives 5.
            byte sezionalecassa = 1;
            if (!FunzioniNumeriche.IsNullOrZero(sezionale))
                sezionalecassa = sezionale.Value;
            if (this.SezionaleEsterno != 0)
                sezionalecassa = this.SezionaleEsterno;
            if (destinatario.swNR && InfoGlobali.LicenzaUso != "756")
                sezionalecassa = 9;
            //------------------------------------------------------------------

            var idclifor = destinatario.IdClifor;

            //il testo di addebitoA forza nella createforcassa il nuovo intestatario
            //vuol dire che non devo aggiornare il cliente
            if (idclifor != null && addebito != "A")
            {
                // Outside charge mode the recipient's client is kept only when its htlTipoRapporto
                // is 12976 or 12977. Any other client becomes null, so the bill is then searched
                // among bills with no client.
                Clifor c = this.ListaClifor.FirstOrDefault(x => x.Id == idclifor);
                if (c.htlTipoRapporto != 12976 && c.htlTipoRapporto != 12977)//agenzia raggruppamento
                    idclifor = null;
            }
            // A charge client passed by the caller always wins over the value derived from the
            // recipient, including a null set just above.
            if (idcliforaddebito != null)
                idclifor = idcliforaddebito;
            //------------------------------------------------------------------
            Cassa cassa = null;
            //seleziono la cassa della tipologia di conto specificata
            if (addebito != "A")
            {
                // The search key is account number, sezionale and client id, plus the room only
                // when swContoPerCamera is set. With per-room billing, two rooms of the same
                // client therefore get separate bills.
                if (!FunzioniNumeriche.IsNullOrZero(idclifor))
                {
                    //occhio al creatoeliminacamera che va recuperato l'idcliente relativo
                    //occhio in AccoglimentoRestituzione che va recuperato l'idcliente relativo
                    if (swContoPerCamera)
                        cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Camera == camera && x.Sezionale == sezionalecassa && x.IdCliente == idclifor);
                    else
                        cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Sezionale == sezionalecassa && x.IdCliente == idclifor);
                }
                else
                {
                    // With no client, only bills whose IdCliente is null match, so a bill that
                    // belongs to a client is not reused for a private guest.
                    if (swContoPerCamera)
                        cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Camera == camera && x.Sezionale == sezionalecassa && x.IdCliente == null);
                    else
                        cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Sezionale == sezionalecassa && x.IdCliente == null);
                }
            }
            else
            {
                // In charge mode ("A") the key uses the recipient's client or the caller's charge
                // client. When the recipient's client has IdClienteContabilizzazioneFatture set,
                // that id replaces it. A null id matches only bills with no client.
                Clifor c = this.ListaClifor.FirstOrDefault(x => x.Id == destinatario.IdClifor);
                if (c != null)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(c.IdClienteContabilizzazioneFatture))
                        idclifor = c.IdClienteContabilizzazioneFatture;
                }
                if (swContoPerCamera)
                    cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Camera == camera && x.Sezionale == sezionalecassa && x.IdCliente == idclifor);
                else
                    cassa = this.ListaCassa.FirstOrDefault(x => x.Conto == idconto && x.Sezionale == sezionalecassa && x.IdCliente == idclifor);
            }
            //------------------------------------------------------------------
            //se non la trovo la creo
            if (cassa == null)
            {
                // A new bill is filled in steps, and later steps overwrite Intestatario and
                // TipoDocumento. The order is: holder, intestazione anagrafica, billing
                // anagrafica, agency client, booking account type. Reordering these steps changes
                // which one wins.
                cassa = new Model.Cassa();
                cassa.IdStrutturaRicettiva = this.StrutturaCorrente.Id;
                cassa.Conto = idconto;
                // NumeroCassa falls back to 1 when no global cash register number is set.
                cassa.NumeroCassa = (InfoGlobali.NumeroCassa == null ? (byte)1 : InfoGlobali.NumeroCassa.Value);
                if (StrutturaCorrente.TipoStampaCorrispettivi == "FT" && addebito != "A")
                    cassa.TipoDocumento = "FT";
                // Arrival and departure dates are copied only when the page is not filtered by an
                // entity.
                if (this.EntitaFiltro == null)
                {
                    cassa.DataArrivo = destinatario.DataArrivo;
                    cassa.DataPartenza = destinatario.DataPartenza;
                }
                cassa.Note = destinatario.Note;
                // With one bill for all rooms, the heading recipient chosen on the page is the
                // holder when it has an anagrafica. Otherwise the recipient's own anagrafica is
                // used.
                if (!swContoPerCamera && DestinatarioIntestazione != null && DestinatarioIntestazione.Anagrafica != null)
                    cassa.Intestatario = DestinatarioIntestazione.Anagrafica;
                else
                    cassa.Intestatario = destinatario.Anagrafica;
                if (!FunzioniNumeriche.IsNullOrZero(destinatario.IdAnagraficaIntestazione) && addebito != "A")
                {
                    cassa.IdAnagraficaIntestatario = destinatario.IdAnagraficaIntestazione;
                    cassa.Intestatario = this.ListaAnagrafica.FirstOrDefault(x => x.Id == cassa.IdAnagraficaIntestatario);
                }
                if (this.IdAnagraficaFatturazione != null && addebito != "A")
                {
                    cassa.IdAnagraficaIntestatario = IdAnagraficaFatturazione;
                    cassa.Intestatario = this.ListaAnagraficaTutte.FirstOrDefault(x => x.Id == cassa.IdAnagraficaIntestatario);
                    cassa.TipoDocumento = "FT";
                    // A client is linked only when none is set yet and ListaClifor has a client
                    // whose IdAnagrafica is the billing anagrafica.
                    if (cassa.IdCliente == null && this.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == this.IdAnagraficaFatturazione) != null)
                        cassa.IdCliente = this.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == this.IdAnagraficaFatturazione).Id;
                }
                if (addebito != "A" && !FunzioniNumeriche.IsNullOrZero(idclifor))
                {
                    var clifor = this.ListaClifor.FirstOrDefault(x => x.Id == idclifor);
                    // A client of type 12976 or 12977 whose htlswDocumentoRF is null or false
                    // turns the bill into an "FT" addressed to that client's anagrafica.
                    if (clifor != null && (clifor.htlswDocumentoRF == null || clifor.htlswDocumentoRF == false) && (clifor.htlTipoRapporto == 12976 || clifor.htlTipoRapporto == 12977))
                    {
                        cassa.TipoDocumento = "FT";
                        cassa.IdAnagraficaIntestatario = clifor.IdAnagrafica;
                        cassa.Intestatario = clifor.Anagrafica;
                        cassa.IdCliente = clifor.Id;
                    }
                }
                cassa.IdPrenotazioni = destinatario.IdPrenotazioni;
                cassa.Sezionale = sezionalecassa;
                // The first bill created becomes the current bill when none is set. Later bills
                // leave CassaCorrente unchanged.
                if (this.CassaCorrente == null)
                    this.CassaCorrente = cassa;
                // Charge bills always store idclifor. They are marked deferred, except for licence
                // "891" with client 8, which GestioneDocumento later settles with payment type 12.
                if (addebito == "A")
                {
                    if (InfoGlobali.LicenzaUso == "891" && idclifor == 8)
                    {
                        cassa.IdCliente = idclifor;
                    }
                    else
                    {
                        cassa.IdCliente = idclifor;
                        cassa.swDifferito = true;
                    }
                }
                else
                {
                    // For the two agency relationship types, the client's anagrafica becomes the
                    // holder, the guest becomes Referente and the client id is stored. Other types
                    // change nothing here.
                    if (destinatario.IdClifor != null)
                    {
                        var clifor = this.ListaClifor.FirstOrDefault(x => x.Id == destinatario.IdClifor);
                        if (clifor != null)
                            switch (clifor.htlTipoRapporto)
                            {
                                case 12976:
                                case 12977:
                                    cassa.Intestatario = destinatario.AnagraficaClifor;
                                    cassa.Referente = destinatario.Anagrafica;
                                    cassa.IdCliente = destinatario.IdClifor;
                                    break;

                            }
                    }
                }
                // A document type stored on the booking's entry for this account number in
                // ListaConti overrides all earlier choices. For "RF" the holder goes back to the
                // guest and the intestazione id.
                if (addebito != "A")
                {
                    Prenotazioniconti pc = null;
                    if (destinatario.ListaConti != null)
                        pc = destinatario.ListaConti.FirstOrDefault(x => x.Conto == idconto);
                    if (pc != null && !String.IsNullOrEmpty(pc.TipoDocumento))
                    {
                        cassa.TipoDocumento = pc.TipoDocumento;
                        if (cassa.TipoDocumento == "RF")
                        {
                            cassa.Intestatario = destinatario.Anagrafica;
                            cassa.IdAnagraficaIntestatario = destinatario.IdAnagraficaIntestazione;
                        }
                    }
                }
                //--------------------------------------------------------
                cassa.TipoCalcolo = TipoConto;
                // A new bill starts with empty collections and a zero total. Adding it to
                // ListaCassa lets the next call with the same key find it instead of creating a
                // duplicate.
                cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                cassa.TotaleComplessivo = 0;
                cassa.Addebito = addebito;
                cassa.ListaAddebiti = new ObservableCollection<Addebiti>();
                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>();
                cassa.ListaSospesi = new ObservableCollection<Model.Partite>();
                cassa.ListaAcconti = new ObservableCollection<Cassaacconti>();
                cassa.ListaComponentiTassaSoggiorno = new ObservableCollection<Destinatari>();
                cassa.Destinatario = destinatario;
                ListaCassa.Add(cassa);
            }
            //------------------------------------------------------------------
            //aggiungo la camera
            if (!String.IsNullOrEmpty(camera) && cassa.Camera != camera)
            {
                // The room is added to Camere once, and the Camera label is rebuilt as the rooms
                // joined with "+". If the next room would push it past 12 characters, Camera
                // becomes null. Example: "101","102","1003" gives "101+102+1003" (12); adding
                // "1004" needs 17, so Camera is null.
                if (cassa.Camere.IndexOf(camera) < 0)
                    cassa.Camere.Add(camera);
                var tot = cassa.Camere.Count();
                if (tot > 0)
                {
                    //quando è 1 la poppolo sempre
                    cassa.Camera = cassa.Camere[0];
                    if (tot > 1)
                    {
                        for (var i = 1; i < tot; i++)
                        {
                            var c = cassa.Camere[i];
                            if (cassa.Camera.Length + 1 + c.Length > 12) //larghezza di stampa
                            {
                                cassa.Camera = null;
                                break;
                            }
                            cassa.Camera += "+" + c;
                        }
                    }
                }
            }
            return cassa;
        }
        //------------------------------------------------------------------------------------------------------------------------
        //BOTTONI
        //------------------------------------------------------------------------------------------------------------------------
        internal void EsciPageElenco()
        {
            // Blocked charges are recorded before leaving. Recipients are then reloaded, the page
            // is exited and the room box on the underlying UCConto is cleared. The exclusion flags
            // go back to their defaults, with tourist tax calculation switched on.
            if (this.swBloccaAddebiti)
                this.provider.RegistraBloccoAddebiti(this.ListaDestinatariConto);
            CaricaDestinatari();
            InfoPage.EsciPage(ListaUC);
            UCConto uc = ListaUC.Peek() as UCConto;
            if (uc != null)
                uc.cmbCamera.Text = String.Empty;
            this.swEsclusioneExtra = false;
            this.swSoloTassaSoggiorno = false;
            this.swCalcoloTassaSoggiorno = true;
            this.swEsclusioneSoggiorno = false;
        }
        internal void EsciPageDocumento()
        {
            // Once any bill has a document number, the account type can no longer be switched.
            if (ListaCassa.FirstOrDefault(x => x.NumeroDocumento != 0) != null)
                this.swCambiaTipoConto = false;
            // When opened with external type 2, the page releases bridator bookings and closes the
            // whole page instead of going back.
            if (TipoContoEsterno == 2)
            {
                this.ScaricaPrenotazioni();
                InfoGlobali.ChiudiPagina("Conto");
            }
            else
                InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Besides returning whether confirmation is allowed, this also sets the visibility of the
        /// confirm and park buttons. Confirm is shown only for a definitive ("D") account without
        /// stay or extra exclusion.
        /// </summary>
        private bool CanConfermaConti()
        {
            if (!(TipoConto == "D" && swEsclusioneSoggiorno == false) || swEsclusioneExtra == true)
                swConfermaVisibile = Visibility.Hidden;
            else
                swConfermaVisibile = Visibility.Visible;
            //------------------------------------------------------------------
            if (!(this.TipoConto == "D" && this.swContoDaParcheggio == false) || this.swNoDefinitivo == true)
                swParcheggioVisibile = Visibility.Hidden;
            else
            {
                // Park is hidden while any bill is unnumbered. The one exception is a single
                // unnumbered "C" bill with a room filter set. Park is shown when there are no
                // bills, when all bills are numbered, or in that exception.
                if (ListaCassa.Count != 0 &&
                    (ListaCassa.Count != 1 || ListaCassa.First().Addebito != "C" || String.IsNullOrEmpty(CameraFiltro) || ListaCassa.First().NumeroDocumento != 0) &&
                    ListaCassa.FirstOrDefault(x => x.NumeroDocumento == 0) != null)
                    swParcheggioVisibile = Visibility.Hidden;
                else
                    swParcheggioVisibile = Visibility.Visible;
            }
            //------------------------------------------------------------------
            bool ret = true;
            // Confirmation needs every bill in ListaCassa to have a document number, no tax-only
            // mode and no swNoDefinitivo. With no bills at all it returns true unless a flag
            // blocks it.
            if (ListaCassa.Where(x => x.NumeroDocumento == 0).Count() != 0 || swSoloTassaSoggiorno)
                ret = false;
            if (this.swNoDefinitivo)
                ret = false;
            return ret;
        }
        private void ConfermaConti()
        {
            bool ret = true;
            // Each recipient is checked with ControlloAddebiti. The first failure shows a message
            // and stops the loop, and the return below means no departure is confirmed for anyone.
            foreach (Destinatari d in this.ListaDestinatariConto)
            {
                ret = provider.ControlloAddebiti(d);
                if (!ret)
                {
                    MessageBox.Show("Impossibile la conferma della partenza dell'ospite " + d.Anagrafica.RagionprineVane + " nella camera " +
                        d.Camera + " per presenza di addebiti non fatturati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
                }
            }
            if (!ret)
                return;
            // The departure is confirmed with the interface flag computed by swinterfacciamento
            // for the current guest selection.
            this.provider.ConfermaPartenza(this.ListaDestinatariConto, this.swinterfacciamento(), this.StrutturaCorrente.Id, this.swModuloAttivoRO);
            // A bill reopened from parking has bridator parking record removed once the departure is
            // confirmed.
            if (this.swContoDaParcheggio)
                provider.CancellaParcheggio(this.ListaDestinatariConto);
            // After confirmation, bookings are released and the list page is left through
            // EsciPageElenco, which also reloads recipients.
            ScaricaPrenotazioni();
            EsciPageElenco();
        }
        private bool swinterfacciamento()
        {
            // Returns true when there is no guest list, or when the entry with Id 0 exists and is
            // selected. Otherwise it is true only if every guest with a non-zero Id is selected.
            // Example: three such guests with two selected gives false.
            if (ListaOspiti == null || ListaOspiti.Count() == 0)
                return true;
            else
            {
                if (ListaOspiti.FirstOrDefault(x => x.Id == 0) == null || !ListaOspiti.FirstOrDefault(x => x.Id == 0).Selezionato)
                    return ListaOspiti.Count(x => x.Id != 0 && x.Selezionato) == ListaOspiti.Count(x => x.Id != 0);
                else
                    return true;
            }
        }
        private void ParcheggioConti()
        {
            // Parking releases bookings first, records the parking for CameraFiltro, confirms the
            // departure like ConfermaConti and then leaves the page. No charge check is done here.
            this.ScaricaPrenotazioni();
            this.provider.RegistraParcheggio(this.CameraFiltro, ListaDestinatariConto);
            this.provider.ConfermaPartenza(this.ListaDestinatariConto, this.swinterfacciamento(), this.StrutturaCorrente.Id, this.swModuloAttivoRO);
            EsciPageElenco();
        }

        internal void StampaConto(Cassa cassa)
        {
            // A definitive account cannot be printed while swNoDefinitivo is set.
            if (this.TipoConto == "D" && this.swNoDefinitivo)
            {
                MessageBox.Show("Impossibile stampare il conto come definitivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }
            //------------------------------------------------------------------
            this.swPdf = false;
            // PDF mode and the email address are reset on every print. Account type "F" prints a
            // pre-bill, and any other type opens the document page.
            this.EmailPdf = String.Empty;
            if (this.TipoConto == "F")
                StampaPreConto(cassa);
            else
                GestioneDocumento(cassa);
        }
        internal void GestioneDocumento(Cassa cassa)
        {
            //devo impostare la cassa corrente perchè su dc cambia la grid di riferimento in quella del documento
            this.CassaCorrente = cassa;
            // IdAnagraficaIntestatario is kept in step with the holder object, which earlier steps
            // may have replaced.
            if (this.CassaCorrente.Intestatario != null)
                this.CassaCorrente.IdAnagraficaIntestatario = this.CassaCorrente.Intestatario.Id;
            // The payment, suspended and deposit toggles are reset each time a document is opened.
            this.swAbilitaIncasso = false;
            this.swAbilitaSospeso = false;
            this.swAbilitaAcconto = false;
            // The agency deposit is offered as a suspended item only when all of these hold: the
            // first recipient has AccontoAgenzia, the bill has no suspended items yet, there is a
            // client id, and at least one detail row has TipoServizio "A". ListaDestinatariConto
            // must not be empty here.
            if (this.ListaDestinatariConto[0].AccontoAgenzia != 0 && this.CassaCorrente.ListaSospesi.Count() == 0 && //semi forzatura già fatta sul parametro
                !FunzioniNumeriche.IsNullOrZero(this.ListaDestinatariConto[0].IdClifor)
                && this.CassaCorrente.ListaDettaglio.Where(x => x.TipoServizio == "A").Count() != 0) //vuol dire che se c'è una riga di acconti non dovrebbe metterlo per forza
            {
                if (MessageBox.Show("Inserisco l'acconto di " + this.ListaDestinatariConto[0].AccontoAgenzia.ToString() +
                    "Euro nei sospesi dell'agenzia?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    Model.Partite p = new Partite();
                    // First requires the first recipient's client to be in ListaClifor; otherwise
                    // it throws.
                    p.Clifor = this.ListaClifor.First(x => x.Id == this.ListaDestinatariConto[0].IdClifor);
                    p.Importo = this.ListaDestinatariConto[0].AccontoAgenzia;
                    this.CassaCorrente.ListaSospesi.Add(p);
                }
            }
            // Totals are recomputed after the possible suspended item is added, so the card checks
            // and cash update below see current amounts.
            this.AggiornaTotaleDocumento();
            //------------------------------------------------------------
            //controllo se ci sono carte collegate e se imposto la disattivazione
            if (CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.IdCarta != null).Count() != 0 && this.swImpostaDisattivazione)
            {
                this.VisibilitaCarte = Visibility.Visible;
                this.swDisattivazioneCarte = true;
                this.swRestituzioneCredito = true;
            }
            if (this.ListaDestinatariConto.FirstOrDefault(x => x.swPresenzaCarte == true) != null && this.swImpostaDisattivazione)
            {
                this.VisibilitaCarte = Visibility.Visible;
                this.swDisattivazioneCarte = true;
            }
            //------------------------------------------------------------
            this.AggiornaContante();
            // For licence "891" charge bills with client 8, the first payment row is switched to
            // payment type 12 and a fixed note is written.
            if (cassa.Addebito == "A"  && InfoGlobali.LicenzaUso == "891" && cassa.IdCliente == 8)
            {
                Cassaincassi ci = cassa.ListaIncassi.FirstOrDefault();
                ci.IdTipoIncasso = 12;
                ci.TipoIncasso = this.ListaTipiIncasso.FirstOrDefault(x => x.Id == 12);
                cassa.Note = "Pagamento con buono come da convenzione con Smartbox Group Limited";
            }

            //------------------------------------------------------------------
            //valorizza la tipologia di incasso a seconda di quella settata nell'anagrafica
            if (this.CassaCorrente.Destinatario.Anagrafica != null && this.CassaCorrente.Destinatario.Anagrafica.IdTipoIncasso != null)
            {
                // Payment rows without a TipoIncasso are dropped. The cash row, if present, then
                // takes the guest anagrafica's default payment type when that type exists in
                // ListaTipiIncasso.
                this.CassaCorrente.ListaIncassi=new ObservableCollection<Model.Cassaincassi>(this.CassaCorrente.ListaIncassi.Where(x=>x.TipoIncasso!=null));
                Cassaincassi ci = this.CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == this.TipoIncassoContanti.Id);
                if (ci != null)
                {
                    Tipiincassi ti = this.ListaTipiIncasso.FirstOrDefault(x => x.Id == this.CassaCorrente.Destinatario.Anagrafica.IdTipoIncasso);
                    if (ti != null)
                        ci.TipoIncasso = ti;
                }    
            }
            //------------------------------------------------------------------
            if (this.ListaUC.Peek() is UCContoDocumento)
                InfoPage.CambiaPage<UCContoDocumento>(this.ListaUC, this);
            else
                InfoPage.VediPage<UCContoDocumento>(this.ListaUC, this);
            // After the page switch, parking is enabled only for definitive non-charge bills.
            // "Next" is enabled only when more than one bill in ListaCassa is still unprinted.
            this.swAbilitaParcheggio = true;
            if (this.CassaCorrente.Addebito == "A" || this.TipoConto != "D")
                this.swAbilitaParcheggio = false;
            this.swAbilitaProssimo = false;
            if (ListaCassa.Where(x => x.swNonStampato == true).Count() > 1)
                this.swAbilitaProssimo = true;
        }
    }
}
