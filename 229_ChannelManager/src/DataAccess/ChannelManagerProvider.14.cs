/*
 * Imports an OctoRate reservation into the local database and looks up a booking's progressive
 * number by channel manager id. SalvaPrenotazioneOctorate builds the guest, agency, booking, room
 * rows and charges on one LibreriaDBContext and saves them in a single Salvadati call, so nothing
 * is written unless that call succeeds. It returns a newline-separated log of what it created, or
 * a one-line rejection when the reservation is already stored. Only after a successful save is
 * SalvaStorico called, with the new booking Id.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using OTA;
using Wubook_Director;
using Libreria.DataContext;
using Libreria.Model;
using Libreria;
using System.Data.Common;
using Libreria.ViewModel;
using Libreria.Exceptions;
using System.Linq.Expressions;
using System.Linq;
using System.Windows.Forms;
using OctoWS;
using OctoWS.Services;
using Microsoft.EntityFrameworkCore;
using static Libreria.GestioneDB;
using System.Runtime.CompilerServices;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        #region SALVA PRENOTAZIONE OCTO RATE
        internal string SalvaPrenotazioneOctorate(Model.OctoRate.Reservation reservation)
        {
            var messaggi = new System.Text.StringBuilder();
            bool storicoch = true;
            using var context = new LibreriaDBContext();
            //controllo se esiste già
            var checkid = reservation.ResId;
            // Only bookings in state CO or CK count as already present, so a reservation whose
            // earlier copy has any other state is imported again.
            var checkPrenotazione = context.prenotazioni.FirstOrDefault(x => x.IdChannelManager == checkid && (x.Stato == "CO" || x.Stato == "CK"));
            // Returns before anything is added to the context, so a duplicate leaves the database
            // untouched.
            if (checkPrenotazione != null) return "Prenotazione nr. " + checkid.ToString() + " non inserita perchè già presente in archivio" + Environment.NewLine;

            //ANAGRAFICA
            var anag = context.anagrafica.FirstOrDefault(x => x.RagionprineVane == reservation.Customer.CustomerFName && x.IndirizzoEmail == reservation.Customer.CustomerEmail);
            // The guest is matched on both the full feed name and the email. When either differs,
            // a new guest record is built; an existing guest is reused unchanged.
            if (anag == null)
            {
                //nuova anagrafica
                anag = new Libreria.Model.anagrafica();
                // Names are cut to 24 and 20 characters before the RagionprineVane is built, so a
                // stored name can differ from the feed and the lookup above may not find this
                // guest next time, creating a new record.
                if (reservation.Customer.LastName.Length > 24) reservation.Customer.LastName = reservation.Customer.LastName.Substring(0, 24);
                anag.Cognome = reservation.Customer.LastName;

                if (reservation.Customer.FirstName.Length > 20) reservation.Customer.FirstName = reservation.Customer.FirstName.Substring(0, 20);
                anag.Nome = reservation.Customer.FirstName;

                anag.RagionprineVane = anag.Cognome + " " + anag.Nome;
                anag.NumeroTelefono1 = reservation.Customer.CustomerPhone;
                anag.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.Customer.CustomerAddress, 35).Trim();
                anag.LocalitaLegale = FunzioniStringhe.PadRight(reservation.Customer.CustomerCity, 35).Trim();
                anag.IndirizzoEmail = reservation.Customer.CustomerEmail;
                // Guest records get subject type "09", while the agency record created below gets
                // "10".
                anag.TipoSoggetto = "09";

                if (!string.IsNullOrEmpty(reservation.Customer.CardNumber))
                {
                    anag.CCIntestatario = reservation.Customer.CustomerFName;
                    anag.CCNumero = reservation.Customer.CardNumber;
                    if (!string.IsNullOrEmpty(reservation.Customer.CardExpiry))
                    {
                        // CardExpiry is read as two month digits followed by the year digits, e.g.
                        // "0526" gives month 5 and year 26; byte.Parse throws on non-digit text.
                        anag.CCScadenzaMese = byte.Parse(reservation.Customer.CardExpiry.Substring(0, 2));
                        anag.CCScadenzaAnno = byte.Parse(reservation.Customer.CardExpiry.Substring(2));
                    }
                }
                // The new guest is only added to the context here and is written by the single
                // save at the end.
                context.anagrafica.Add(anag);
            }


            //CLIFOR
            Libreria.Model.clifor clifor = null;
            // Without a channel, the booking has no agency and none of the agency defaults below
            // apply.
            if (reservation.Channel != null)
            {
                clifor = context.clifor.FirstOrDefault(x => x.IdChannelManager == reservation.Channel);
                if (clifor == null)
                {
                    var ananew = new anagrafica();
                    ananew.RagionprineVane = reservation.ChannelName;
                    ananew.TipoSoggetto = "10"; //cliente oc
                    context.anagrafica.Add(ananew);

                    clifor = new clifor();
                    clifor.anagrafica = ananew;
                    clifor.IdChannelManager = reservation.Channel;
                    // The agency code is the channel number itself.
                    clifor.Codice = reservation.Channel.Value;
                    clifor.htlTipoCliente = 12971; //tipo cliente AGENZIAON LINE
                    context.clifor.Add(clifor);
                    messaggi.AppendLine("Creata agenzia " + reservation.ChannelName);
                }
            }

            //prenotazione
            var prenotazione = new prenotazioni();

            prenotazione.Progressivo = AssegnaProgressivo();
            // The modification date takes precedence, so a modified booking is dated by bridator latest
            // change rather than bridator creation.
            prenotazione.DataPrenotazione = reservation.ResModificationDate ?? reservation.ResCreationDate;
            prenotazione.Descrizione = reservation.Customer.CustomerFName;
            prenotazione.IdChannelManager = reservation.ResId;
            prenotazione.Voucher = reservation.ResId;
            // State CO is one of the two states the duplicate check looks for, so a second import
            // of the same ResId is refused.
            prenotazione.Stato = "CO";
            prenotazione.anagrafica = anag;
            prenotazione.DataInizio = reservation.StartDate;
            prenotazione.DataFine = reservation.EndDate;
            prenotazione.IdStrutturaRicettiva = reservation.IdStruttura;

            //clifor
            prenotazione.clifor = clifor;
            if (clifor != null)
            {
                // Each agency default is copied only when it is set; a commission of zero is
                // treated as not set and leaves the booking's commission untouched.
                if (clifor.htlCommissione != null && clifor.htlCommissione != 0)
                    prenotazione.Commissione = clifor.htlCommissione;
                if (clifor.htlIdCtrHotel != null)
                    prenotazione.IdCtrHotel = clifor.htlIdCtrHotel;
                if (clifor.htlCanale != null)
                    prenotazione.IdCanale = clifor.htlCanale;
                if (clifor.htlMercato != null)
                    prenotazione.IdMercato = clifor.htlMercato;
            }

            prenotazione.NoteGenerali = reservation.CustomerNote;

            // Card data is copied onto the booking even when the guest record already existed and
            // was not updated.
            if (!string.IsNullOrEmpty(reservation.Customer.CardNumber))
            {
                prenotazione.CCIntestatario = reservation.Customer.CustomerFName;
                prenotazione.CCNumero = reservation.Customer.CardNumber;
                if (!string.IsNullOrEmpty(reservation.Customer.CardExpiry))
                {
                    prenotazione.CCScadenzaMese = byte.Parse(reservation.Customer.CardExpiry.Substring(0, 2));
                    prenotazione.CCScadenzaAnno = byte.Parse(reservation.Customer.CardExpiry.Substring(2));
                }
            }
            context.prenotazioni.Add(prenotazione);

            //RIGHE PRENOTAZIONE
            foreach (var rstay in reservation.Rooms)
            {
                //cerca tipologia
                prenotazionidettaglio riga = new prenotazionidettaglio();
                // Every room gets one detail row carrying the whole stay's arrival and departure
                // dates.
                prenotazione.prenotazionidettaglio.Add(riga);
                riga.DataArrivo = reservation.StartDate;
                riga.DataPartenza = reservation.EndDate;

                // The department is the first one with production type 1 and is looked up again
                // for each room, giving the same result every time.
                reparti reparto = context.reparti.FirstOrDefault(x => x.TipoProduzione == 1);

                var tipologia = context.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == rstay.RoomTypeId);
                if (tipologia == null)
                {
                    // The parametric lookup takes the room type id as a ten-digit zero-padded
                    // string, e.g. 123 becomes "0000000123". A match is then reloaded through this
                    // context so that it is tracked by the same context that saves the booking.
                    tipologia = LeggiTipologiaParametri(rstay.RoomTypeId.ToString("0000000000")); //fa ricerca parametriche
                    if (tipologia != null)
                        tipologia = context.tipologierisorse.FirstOrDefault(x => x.Id == tipologia.Id);
                }

                if (tipologia == null)
                {
                    try //per lo XML può andar male
                    {
                        // Still unmatched room types are created with the feed's id as code and
                        // channel manager id.
                        tipologia = new tipologierisorse();
                        tipologia.Codice = rstay.RoomTypeId.ToString();
                        tipologia.Descrizione = rstay.RoomTypeName;
                        tipologia.IdChannelManager = rstay.RoomTypeId;
                        tipologia.Tipo = "C";
                        context.tipologierisorse.Add(tipologia);
                        messaggi.AppendLine("Creata tipologia " + rstay.RoomTypeName);
                    }
                    catch (Exception)
                    {

                        tipologia = null;
                        messaggi.AppendLine("Errore durante la mappatura della tipologia " + rstay.RoomTypeName);
                        // A mapping failure is passed to SalvaStorico through this flag after the
                        // save.
                        storicoch = false;
                    }


                }
                riga.Descrizione = FunzioniStringhe.PadRight(tipologia.Descrizione, 30);

                prenotazionitipologie dettaglio = new prenotazionitipologie();
                dettaglio.prenotazionidettaglio = riga;
                dettaglio.tipologierisorse = tipologia;
                dettaglio.Quantita = rstay.Units;
                dettaglio.NumeroOspiti = rstay.Pax;

                // Each price entry of the room becomes one charge on that room's row.
                foreach (var price in rstay.prices)
                {
                    prenotazioniaddebiti altroaddebito = new prenotazioniaddebiti();
                    riga.prenotazioniaddebiti.Add(altroaddebito);
                    //cerca articolo
                    var articolo = context.articoli.FirstOrDefault(x => x.IdChannelManager != null);

                    // The article is the first one that has any channel manager id, so every
                    // charge uses the same article.
                    altroaddebito.articoli = articolo;
                    altroaddebito.reparti = reparto;
                    altroaddebito.DataInizio = price.startdate;
                    // A price ending on the night before departure leaves DataFine null. For
                    // example, with departure on the 10th, an end date of the 9th stores null,
                    // while an end date of the 7th is stored as is.
                    if (price.enddate != riga.DataPartenza.AddDays(-1))
                        altroaddebito.DataFine = price.enddate;
                    else
                        altroaddebito.DataFine = null;
                    altroaddebito.Quantita = 1;
                    // The price is nullable; .Value throws when it is missing.
                    altroaddebito.Valore = price.price.Value;
                    // The charge is marked "A" only when the agency's relationship type is 12975;
                    // without an agency, or with any other type, it is "C".
                    altroaddebito.Addebito = clifor != null && clifor.htlTipoRapporto == 12975 ? "A" : "C"; // OSTE INCLUSO
                    altroaddebito.Periodicita = articolo.htlPeriodicita;
                    altroaddebito.TipoAddebito = "C"; //consuno
                }

            }

            // On a failed save, the method returns only the messages gathered so far, with no
            // "Inserita" line, and SalvaStorico is not called.
            if (GestioneDB.Salvadati(context) == true)
            {
                messaggi.AppendLine("Inserita prenotazione progressivo " + prenotazione.Progressivo.ToString() + " " + prenotazione.Descrizione);
                // The booking Id is read after the save, because it is assigned by that save.
                SalvaStorico(prenotazione.Id, storicoch);
            }
            return messaggi.ToString();
        }

        #endregion
        /// <summary>
        /// Returns the Progressivo of the first booking whose channel manager id equals
        /// resID_Value, whatever its state, or null when none matches. It opens its own short-lived
        /// context.
        /// </summary>
        internal int? getprogressivoprenotazione(string resID_Value)
        {
            int? progressivoprenotazione = new int?();
            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {
                prenotazioni prenotazioni = libreriaDBContext.prenotazioni.Where<prenotazioni>((Expression<Func<prenotazioni, bool>>)(prenotazioni => prenotazioni.IdChannelManager == resID_Value)).FirstOrDefault<prenotazioni>();
                if (prenotazioni != null)
                    progressivoprenotazione = new int?(prenotazioni.Progressivo);
            }
            return progressivoprenotazione;
        }
    }
}
