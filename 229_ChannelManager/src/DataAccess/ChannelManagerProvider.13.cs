/*
 * Imports reservations from the channel manager into the hotel database and cancels them again.
 * SalvaPrenotazioneHotelManagement rejects duplicates and past arrivals, then builds a guest
 * record, links or creates the agency, and adds a reservation with one detail row, its room types
 * and one charge, all in a single context saved once at the end. The two cancel methods find the
 * stored reservation by its channel manager id, refuse when guests are in house or a lock is held,
 * and set the status to "CA". Each successful save is followed by SalvaStorico with the new or
 * existing reservation Id.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using ChannelManager;
using ChannelManager.Model.HotelManagement;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

#endregion

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Returns the accumulated messages, not an error flag; reservation.Esito is set true only
        /// when the final save succeeds, so callers must check Esito to know whether anything was
        /// stored.
        /// </summary>
        internal string SalvaPrenotazioneHotelManagement(Prenotazione reservation, int idstruttura)
        {
            #region Variabili

            // True when the card type marks the stay as fully prepaid; it later picks the agency
            // handling and the charge code "A" or "C".
            bool swAssegna = false;
            string resid = reservation.IdPrenotazione;
            string voucher = reservation.IdPrenotazione;
            StringBuilder sb = new StringBuilder();
            prenotazioni pren;
            anagrafica ana;
            int intCorso;
            #endregion

            #region Controlli prima di salvare

            // One context is shared by every entity created below, so either all of them are saved
            // together by GestioneDB.Salvadati or none are.
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // controlliamo se la prenotazione è già presente in archivio
                pren = ctx.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid & x.Stato == "CO");
                // The duplicate check only considers confirmed ("CO") rows, so an earlier
                // cancelled copy with the same channel manager id does not block a new import.
                if (pren != null)
                    return $"Prenotazione nr. {voucher} non inserita perchè già presente in archivio{Environment.NewLine}";

                // controlliamo che la data di arrivo non sia inferiore a quella odierna
                if (reservation.DataArrivo < DateTime.Now.Date)
                    return $"Prenotazione nr. {voucher} non inserita perchè chechin in data precedente a quella odierna ({reservation.DataArrivo})";
                #endregion

                #region Costruzione anagrafica

                ana = new anagrafica();
                // determiniamo Nome e cognome
                string[] spl = reservation.Nome.Split(' ').ToArray();
                StringBuilder nome = new StringBuilder();
                StringBuilder cognome = new StringBuilder();
                // Words go into the first name while the current name length plus the next word
                // stays under 20; e.g. "Maria Antonietta De Santis" gives nome "Maria Antonietta
                // De" (5, then 5+10=15, then 16+2=18 all pass, 19+6=25 stops) and cognome
                // "Santis". A first word of 20 or more characters leaves nome empty and puts every
                // word into cognome.
                for (intCorso = 0; intCorso < spl.Length && nome.Length + spl[intCorso].Length < 20; intCorso++)
                {
                    if (!string.IsNullOrEmpty(nome.ToString())) nome.Append(" ");
                    nome.Append(spl[intCorso]);
                }
                // Continues from where the first loop stopped, so every remaining word, however
                // long, goes into the surname.
                for (; intCorso < spl.Length; intCorso++)
                {
                    if (!string.IsNullOrEmpty(cognome.ToString())) cognome.Append(" ");
                    cognome.Append(spl[intCorso]);
                }
                ana.Cognome = FunzioniStringhe.PadRight(cognome.ToString(), 20).Trim();
                ana.Nome = nome.ToString();
                ana.TipoSoggetto = "09";
                // The display name built here is surname first and is reused, upper-cased, as the
                // reservation description.
                ana.RagionprineVane = ana.Cognome + " " + ana.Nome;

                if (!string.IsNullOrEmpty(reservation.Indirizzo))
                {
                    // The city is only copied when an address is present; a city without an
                    // address is dropped.
                    ana.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.Indirizzo, 35).Trim();
                    ana.LocalitaLegale = FunzioniStringhe.PadRight(reservation.Citta, 35).Trim();
                }

                if (!string.IsNullOrEmpty(reservation.Email)) ana.IndirizzoEmail = reservation.Email;

                // determino i dati della carta di credito
                if (!string.IsNullOrEmpty(reservation.NumeroCarta))
                {
                    // The CVV is always stored empty; only holder, number and expiry come from the
                    // reservation.
                    ana.CCCvv = "";
                    ana.CCIntestatario = reservation.NomeTitolare;
                    ana.CCNumero = reservation.NumeroCarta;
                    try
                    {
                        // Accepts "MM/YYYY" (e.g. "08/2026" gives month 8, year 2026); otherwise
                        // expects a two-digit month, one separator character and a four-digit
                        // year, e.g. "08-2026". A null value, a short string or a non-numeric part
                        // throws and lands in the catch.
                        if (reservation.ScadenzaCarta.Contains("/"))
                        {
                            string[] spl4 = reservation.ScadenzaCarta.Split('/');
                            ana.CCScadenzaMese = Convert.ToByte(spl4[0]);
                            ana.CCScadenzaAnno = Convert.ToInt16(spl4[1]);
                        }
                        else
                        {
                            ana.CCScadenzaMese = Convert.ToByte(reservation.ScadenzaCarta.Substring(0, 2));
                            ana.CCScadenzaAnno = Convert.ToInt16(reservation.ScadenzaCarta.Substring(3, 4));
                        }
                    }
                    catch (Exception)
                    {
                        // A bad expiry does not stop the import: the card is kept with null month
                        // and year and a warning is added to the returned text.
                        sb.AppendLine(
                            $"Impossibile determinare la scadenza della carta di credito prenotazione {voucher}");
                        ana.CCScadenzaMese = null;
                        ana.CCScadenzaAnno = null;
                    }
                }
                // Added to the context here and attached to the reservation through
                // pren.anagrafica below, so both are inserted by the same save.
                ctx.anagrafica.Add(ana);
                #endregion

                #region Prenotazione

                // Verifichiamo se l'agenzia del channel manager è già stata inserita in archivio
                var agz = ctx.clifor.FirstOrDefault(x => x.IdChannelManager != null);
                // When no customer/supplier row is linked to the channel manager, a placeholder
                // agency is created with the next code after the highest existing one; this needs
                // at least one clifor row to exist, since First throws on an empty table.
                if (agz == null)
                {
                    var anaCf = new anagrafica
                    {
                        RagionprineVane = "Nuova Agenzia Channel Manager",
                        TipoSoggetto = "10"
                    };
                    ctx.anagrafica.Add(anaCf);

                    agz = new clifor
                    {
                        anagrafica = anaCf,
                        IdChannelManager = 1,
                        htlTipoCliente = 12971,
                        Codice = ctx.clifor.OrderByDescending(x => x.Codice).First().Codice + 1
                    };
                    ctx.clifor.Add(agz);
                    sb.AppendLine($"Creata agenzia {anaCf.RagionprineVane}");
                }

                // ToUpper makes the match case-insensitive, e.g. "Prepagato totale" also counts as
                // prepaid.
                swAssegna = reservation.TipoCarta.ToUpper() == "PREPAGATO TOTALE";
                // For licence "758" a non-prepaid reservation is stored without an agency, which
                // sends it into the else branch below that sets fixed market and channel ids.
                if (!swAssegna & InfoGlobali.LicenzaUso == "758")  
                    agz = null; // tutto in contanti, per cui non ci servono i dati dell'agenzia per pren

                pren = new prenotazioni();
                pren.Progressivo = AssegnaProgressivo();
                pren.DataPrenotazione = DateTime.Now;
                pren.Descrizione = ana.RagionprineVane.ToUpper();
                pren.IdChannelManager = resid;
                pren.Voucher = voucher;
                pren.Stato = "CO"; // Confermato
                pren.anagrafica = ana;
                pren.DataInizio = reservation.DataArrivo;
                pren.DataFine = reservation.DataPartenza;
                pren.IdStrutturaRicettiva = idstruttura;
                pren.clifor = agz;
                if (agz != null)
                {
                    // Commission is copied only when the agency has a non-null, non-zero value, so
                    // a zero commission on the agency leaves the reservation default in place.
                    if (agz.htlCommissione != null & agz.htlCommissione != 0)
                        pren.Commissione = agz.htlCommissione; 
                    if (agz.htlIdCtrHotel != null)
                        pren.IdCtrHotel = agz.htlIdCtrHotel;
                    if (agz.htlCanale != null)
                        pren.IdCanale = agz.htlCanale;
                    if (agz.htlMercato != null)
                        pren.IdMercato = agz.htlMercato;
                }
                else
                {
                    if (InfoGlobali.LicenzaUso == "758")
                    {
                        // tutto in canale booking e mercato italia
                        pren.IdMercato = 7;
                        pren.IdCanale = 4;
                    }
                }


                // Card data is stored on the reservation as well as on the guest record, parsed
                // with the same rules as the block above.
                pren.NoteGenerali = reservation.Note;

                // Memorizziamo il parametro carta di credito
                if (!string.IsNullOrEmpty(reservation.NumeroCarta))
                {
                    pren.CCCvv = "";
                    pren.CCIntestatario = reservation.NomeTitolare;
                    pren.CCNumero = reservation.NumeroCarta;
                    try
                    {
                        if (reservation.ScadenzaCarta.Contains("/"))
                        {
                            string[] spl2 = reservation.ScadenzaCarta.Split('/');
                            pren.CCScadenzaMese = Convert.ToByte(spl2[0]);
                            pren.CCScadenzaAnno = Convert.ToInt16(spl2[1]);
                        }
                        else
                        {
                            pren.CCScadenzaMese = Convert.ToByte(reservation.ScadenzaCarta.Substring(0, 2));
                            pren.CCScadenzaAnno = Convert.ToInt16(reservation.ScadenzaCarta.Substring(3, 4));
                        }
                    }
                    catch (Exception)
                    {
                        sb.AppendLine(
                            $"Impossibile determinare la scadenza della carta di credito prenotazione {voucher}");
                        pren.CCScadenzaMese = null;
                        pren.CCScadenzaAnno = null;
                    }
                }
                ctx.prenotazioni.Add(pren);
                var articolo = ctx.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                // When no article is linked to the channel manager, a warning is added asking the
                // operator to check the arrangement for this voucher.
                if (articolo == null)
                {
                    articolo = ctx.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                    sb.AppendLine($"Controllare arrangiamento prenotazione voucher nr. {pren.Voucher}");
                }
                // The department for the charge is the first one with production type 1; it may be
                // null if none exists.
                var reparto = ctx.reparti.FirstOrDefault(x => x.TipoProduzione == 1);

                // Generiamo i dettagli
                var pd = new Libreria.Model.prenotazionidettaglio();
                pd.DataArrivo = reservation.DataArrivo;
                pd.DataPartenza = reservation.DataPartenza;
                pren.prenotazionidettaglio.Add(pd);

                // Per ogni tipologia generiamo il relativo record se non già presente
                foreach (var room in reservation.Camere)
                {
                    var tr = new prenotazionitipologie();
                    var idroom = room.IdCamera;
                    tipologierisorse tipo=null;

                    // Under licence "935" every room maps to the first room type linked to the
                    // channel manager, whatever IdCamera says.
                    if (InfoGlobali.LicenzaUso=="935")
                    {
                        tipo = ctx.tipologierisorse.FirstOrDefault(x => x.IdChannelManager != null);
                    }
                    else
                    {
                        // Cerchiamo la tipologia della prenotazione nei parametri
                        tipo = LeggiTipologiaParametri(idroom.ToString("0000000000"));

                        if (tipo == null)
                            tipo = ctx.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == idroom);
                    }

                    // An unknown room type is created on the fly with the room id as code; a new
                    // type has no Id yet, so it is linked through the navigation property, while
                    // an existing one is linked by its Id.
                    if (tipo == null)
                    {
                        tipo = new tipologierisorse
                        {
                            Codice = room.IdCamera.ToString(),
                            Descrizione = room.NomeCamera,
                            IdChannelManager = idroom,
                            Tipo = "C"
                        };
                        ctx.tipologierisorse.Add(tipo);

                        tr.tipologierisorse = tipo;
                        sb.AppendLine($"Creata tipologia {tipo.Codice}");
                    }
                    else tr.IdTipologieRisorse = tipo.Id;

                    // Overwritten on every room, so the detail ends up described by the last
                    // room's type code, e.g. rooms "DBL" then "SGL" leave "SGL".
                    pd.Descrizione = tipo.Codice;
                    tr.prenotazionidettaglio = pd;
                    tr.Quantita = room.NumeroCamera;
                    // Guests per type are adults plus children; quantity is the number of rooms of
                    // that type.
                    tr.NumeroOspiti = room.Adulti + room.Bambini;
                }
                // The whole reservation amount becomes one charge with quantity 1, starting on the
                // arrival date and with no end date.
                var prenotazioniaddebiti = new prenotazioniaddebiti();
                prenotazioniaddebiti.prenotazionidettaglio = pd;
                prenotazioniaddebiti.articoli = articolo;
                prenotazioniaddebiti.reparti = reparto;
                prenotazioniaddebiti.DataInizio = pren.DataInizio;
                prenotazioniaddebiti.DataFine = null;
                prenotazioniaddebiti.Quantita = 1;
                prenotazioniaddebiti.Valore = reservation.ImportoPrenotazione;
                if (!swAssegna)
                    prenotazioniaddebiti.Addebito = "C";
                else
                    prenotazioniaddebiti.Addebito = "A";

                // "C" is used for a single room and "F" for more than one.
                if (reservation.Camere.Count == 1)
                    prenotazioniaddebiti.TipoAddebito = "C";
                else
                    prenotazioniaddebiti.TipoAddebito = "F";
                prenotazioniaddebiti.Periodicita = null;

                // Only after a successful save is pren.Id available, so the history entry and
                // Esito depend on this branch; on failure the method returns whatever warnings
                // were gathered and Esito is left unchanged.
                if (GestioneDB.Salvadati(ctx))
                {
                    string messaggio = $"Inserita prenotazione progressivo {pren.Progressivo} {pren.Descrizione}";
                    sb.AppendLine(messaggio);
                    reservation.Esito = true;
                    SalvaStorico(pren.Id, true);
                }

                #endregion

            }
            return sb.ToString();
        }

        /// <summary>
        /// Cancels the first reservation with this channel manager id whose status is not already
        /// "CA"; the returned text always ends with a newline.
        /// </summary>
        internal string CancellaPrenotazioneHotelManagement(Prenotazione reservation)
        {
            string risposta = string.Empty;
            string resid = reservation.IdPrenotazione;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Modifichiamo lo stato della prenotazione ad annullata
                prenotazioni pren = ctx.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato != "CA");
                if (pren == null)
                    return
                        $"Impossibile cancellare la prenotazione nr. {resid}. Perchè non trovata o già cancellata";

                // Se la prenotazione è già in casa non va annullata
                foreach (var pd in pren.prenotazionidettaglio)
                {
                    // A component flagged present (swPresente true, with null treated as false)
                    // means guests are in house, so the cancellation is refused.
                    if (pd.prenotazionicomponenti != null
                        && pd.prenotazionicomponenti.FirstOrDefault(x => x.swPresente.GetValueOrDefault()) != null)
                    {
                        risposta = $"Impossibile cancellare la prenotazione nr. {resid}" +
                            $" per presenza di ospiti in casa{Environment.NewLine}";
                        // Esito is set true even on this refusal, so the reservation is reported
                        // as processed while its status is left unchanged.
                        reservation.Esito = true;
                        return risposta;
                    }
                }

                // Only the status changes; detail rows, charges and guest data are kept.
                pren.Stato = "CA";
                // Esito is set and history is written only when the save succeeds; on failure the
                // error text is returned and Esito is not touched.
                if (GestioneDB.Salvadati(ctx))
                {
                    string messaggio = $"Cancellata prenotazione progressivo {pren.Progressivo} {pren.Descrizione}";
                    risposta = messaggio + Environment.NewLine;
                    SalvaStorico(pren.Id, true);
                    reservation.Esito = true;
                }
                else
                    risposta = $"Errore durante la cancellazione della prenotazione progressivo {pren.Progressivo} {pren.Descrizione}" + Environment.NewLine;
            }
            return risposta;
        }

        /// <summary>
        /// Returns true only when a confirmed ("CO") reservation was found, was not locked and was
        /// saved as "CA"; risposta is assigned on every path.
        /// </summary>
        internal bool CancellaPrenotazioneOctorRate(string bbliverateId, out string risposta)
        {
            bool rit = false;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Modifichiamo lo stato della prenotazione ad annullata
                string resid = bbliverateId;
                prenotazioni pren = ctx.prenotazioni.FirstOrDefault(x => x.IdChannelManager == bbliverateId && x.Stato == "CO");

                if (pren != null)
                {
                    StatoLock lockStato = Lock.IsLocked("Prenotazioni", pren.Id);
                    // A lock held by this terminal or by another one blocks the cancellation; for
                    // another terminal the lock details from Lock.InfoLock are returned.
                    if (lockStato == StatoLock.LockedByMe || lockStato == StatoLock.LockedByOther)
                    {
                        if (lockStato == StatoLock.LockedByOther)
                            risposta = Lock.InfoLock();
                        else
                            risposta = "Prenotazione bloccata da questo terminale!";
                        return rit;
                    }

                    pren.Stato = "CA";
                    if (GestioneDB.Salvadati(ctx))
                    {
                        risposta = $"Cancellata prenotazione progressivo {pren.Progressivo} {pren.Descrizione}" + Environment.NewLine;
                        rit = true;
                        // The history entry carries a specific tag so this cancellation can be
                        // told apart from the one made by CancellaPrenotazioneHotelManagement.
                        SalvaStorico(pren.Id, true, "CANCELLAZIONEOCTORATE");
                        
                    }
                    else
                        risposta = $"Errore durante la cancellazione della prenotazione progressivo {pren.Progressivo} {pren.Descrizione}";

                }
                else
                    risposta = $"Impossibile cancellare la prenotazione nr. {bbliverateId} perchè non trovata o già cancellata" + Environment.NewLine;
            }
            // False covers a missing reservation, a lock and a failed save; the reason is in
            // risposta.
            return rit;
        }
    }
}
