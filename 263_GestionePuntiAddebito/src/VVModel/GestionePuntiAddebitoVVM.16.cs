/*
 * Copies the working day's CoverManager bookings into the billing-point records of the selected
 * resources. For each selected resource with an API key, it asks the web service for the
 * restaurant list, then fetches that day's bookings for the first restaurant returned. Each
 * booking with status "3" is matched to a table of the resource by its code, and the outcome is
 * written straight to the database through short-lived LibreriaDBContext instances; the in-memory
 * ListaGestionePuntiAddebito is only read. Depending on what already exists, a booking is moved to
 * a new table, or it gets a client record and a new billing record.
 * ParametriGestioneCorrente.RisorsaCorrente.Id is switched to each resource in turn and restored
 * at the end.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.DataContext;
using GestionePuntiAddebito.Model;
using Controlli.Logica;
using Window = System.Windows.Window;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli.Controlli;
using System.Windows;
using Libreria.Model.Genetica;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.Views;
using LibreriaModelStampe.Model;
using LibreriaWS;
using LibreriaWS.Models.CoverManager;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region coverManager
        /// <summary>
        /// recupera tutte le prenotazioni relative alle risorse interessate dal CoverManager
        /// e assegna i dati ai relativi tavoli
        /// </summary>
        private void CoverManagerVerificaPrenotazioniSedute()
        {
            // With no resources loaded there is nothing to match bookings against, so the method
            // returns before the message is cleared.
            if (ListaRisorse == null)
                return;
            // The CoverManager statuses are loaded on first use only.
            if (ListaStatiCM == null)
                CaricaStatiCM();
            // The message is cleared so that only warnings from this run are shown; each later
            // warning overwrites the previous one, so at most the last survives.
            ParametriGestioneCorrente.Messaggio = string.Empty;
            // Guarantees at least one selected resource: if none is selected, the current one is
            // marked; otherwise the first selected one becomes current.
            if (ListaRisorse.Count(z => z.swSelezionato) == 0)
                ListaRisorse.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.RisorsaCorrente.Id).swSelezionato = true;
            else ParametriGestioneCorrente.RisorsaCorrente = ListaRisorse.FirstOrDefault(z => z.swSelezionato);
            // Saved because the loop repoints the current resource Id at each selected resource in
            // turn.
            int oldRisorsaId = ParametriGestioneCorrente.RisorsaCorrente.Id;
            foreach (var recordrisorsa in ListaRisorse.Where(z => z.swSelezionato))
            {
                // The table lookup below filters on this Id, so it must match the resource being
                // processed.
                ParametriGestioneCorrente.RisorsaCorrente.Id = recordrisorsa.Id;

                CoverManagerApiKey = recordrisorsa.CoverManagerAPIKEY;
                // An empty key ends the whole loop, so any selected resources after this one are
                // not processed either.
                if (string.IsNullOrEmpty(CoverManagerApiKey))
                    break;

                var funzione = "restaurant/list/" + CoverManagerApiKey;
                // A null answer skips this resource without a message.
                var ristoranti = Sender<ListaRistoranti>.GetAsync(funzione);

                if (ristoranti != null)
                {
                    // The same date is used as both start and end, so only bookings of the working
                    // day are requested.
                    var datadistart = ParametriGestioneCorrente.DataLavoro.ToString("yyyy-MM-dd");
                    // Only the first restaurant returned for the key is queried.
                    funzione = $"restaurant/get_reservs/{CoverManagerApiKey}/{ristoranti.restaurants.FirstOrDefault().restaurant}/{datadistart}/{datadistart}";

                    var prenotazioni = Sender<ListaPrenotazioni>.GetAsync(funzione);
                    if (prenotazioni != null)
                    {
                        // The collection is replaced for each resource, so after the loop it holds
                        // only the bookings of the last resource processed.
                        ListaPrenotazioniCM = new ObservableCollection<Reserv>(prenotazioni.reservs.Where((z => z.status == "3")));
                        foreach (var item in ListaPrenotazioniCM)
                        {
                            var tavolo = item.tables;
                            // A booking spread over several tables is linked by bridator first table
                            // only, e.g. "12,13" matches table code "12".
                            var poscomma = tavolo.IndexOf(",", 0);
                            if (poscomma != -1)
                                tavolo = tavolo.Substring(0, poscomma);

                            // A table matches when it belongs to the current resource, has type
                            // "T" and its code equals the first table of the booking.
                            var recordpa = ListaPuntiAddebito.FirstOrDefault(z => z.IdRisorse == ParametriGestioneCorrente.RisorsaCorrente.Id && z.Tipo == "T" && z.Codice == tavolo);
                            if (recordpa != null)
                            {
                                // A booking already linked by bridator reservation id is moved to this
                                // table only when no record occupies the table yet; if another
                                // record holds it, the operator is warned.
                                var recordgpa = ListaGestionePuntiAddebito.FirstOrDefault(z => z.IdMappatura == item.id_reserv);
                                if (recordgpa != null)
                                {
                                    var recordgpa2 = ListaGestionePuntiAddebito.FirstOrDefault(z => z.IdPuntiAddebito == recordpa.Id);
                                    if (recordgpa2 == null)
                                    {
                                        using (var dbContext = new LibreriaDBContext())
                                        {
                                            // The row is read again by Id and its table is changed
                                            // in the database only; the in-memory list keeps the
                                            // old link, so later bookings in this run still see
                                            // the previous assignment.
                                            var recordgpa3 = dbContext.gestionepuntiaddebito.FirstOrDefault(z => z.Id == recordgpa.Id);
                                            recordgpa3.IdPuntiAddebito = recordpa.Id;
                                            dbContext.SaveChanges();
                                        }
                                    }
                                    else
                                    {
                                        // No warning is raised when the record holding the table
                                        // is the linked record itself, since the booking is
                                        // already on this table.
                                        if (recordpa.Id != recordgpa.IdPuntiAddebito)
                                            ParametriGestioneCorrente.Messaggio = $"PROBLEMA MODIFICA TAVOLO {item.tables}";
                                    }
                                }
                                else
                                {
                                    // The booking has no record yet: if the table is free, a
                                    // client record and a billing record are created; otherwise
                                    // the table is checked for another booking.
                                    recordgpa = ListaGestionePuntiAddebito.FirstOrDefault(z => z.IdPuntiAddebito == recordpa.Id);
                                    if (recordgpa == null)
                                    {
                                        using (var dbContext = new LibreriaDBContext())
                                        {
                                            Libreria.Model.anagrafica recordanagrafica = null;
                                            // Without an email the client is searched by the
                                            // CoverManager client id only; with an email, the
                                            // email is tried first and the client id second.
                                            if (string.IsNullOrEmpty(item.email))
                                            {
                                                recordanagrafica = dbContext.anagrafica.FirstOrDefault(z => z.IdMappaturaStringa == item.id_client);
                                            }
                                            else
                                            {
                                                recordanagrafica = dbContext.anagrafica.FirstOrDefault(z => z.IndirizzoEmail == item.email);
                                                if (recordanagrafica == null)
                                                    recordanagrafica = dbContext.anagrafica.FirstOrDefault(z => z.IdMappaturaStringa == item.id_client);
                                            }
                                            // se esiste prendo l'ultima anagrafica e imposto l'id mappatura
                                            if (recordanagrafica != null)
                                                if (string.IsNullOrEmpty(recordanagrafica.IdMappaturaStringa))
                                                {
                                                    // An existing client found by email is linked to the
                                                    // CoverManager client id, so later lookups by id
                                                    // find it directly.
                                                    recordanagrafica.IdMappaturaStringa = item.id_client;
                                                    dbContext.SaveChanges();
                                                }

                                            // inizio creo l'anagrafica
                                            if (recordanagrafica == null)
                                            {
                                                // A new client is created only when neither lookup
                                                // found one, and it is saved at once together with
                                                // its mapping id.
                                                recordanagrafica = new Libreria.Model.anagrafica();
                                                recordanagrafica.TipoSoggetto = "01";
                                                if (!string.IsNullOrEmpty(item.first_name))
                                                    recordanagrafica.Nome = item.first_name;
                                                if (!string.IsNullOrEmpty(item.last_name))
                                                    recordanagrafica.Cognome = item.last_name;
                                                recordanagrafica.RagionprineVane = item.user_name;
                                                if (!string.IsNullOrEmpty(item.email))
                                                    recordanagrafica.IndirizzoEmail = item.email;
                                                if (!string.IsNullOrEmpty(item.email))
                                                    recordanagrafica.IndirizzoEmail = item.email;
                                                if (!string.IsNullOrEmpty(item.user_phone))
                                                    recordanagrafica.NumeroCellulare = item.user_phone;
                                                recordanagrafica.IdMappaturaStringa = item.id_client;
                                                dbContext.anagrafica.Add(recordanagrafica);
                                                dbContext.SaveChanges();
                                            }
                                            // fine creo l'anagrafica

                                            // inizio creo gestionepuntiaddebito
                                            Libreria.Model.gestionepuntiaddebito recordgpa2 = new Libreria.Model.gestionepuntiaddebito();
                                            // The registration time combines the working date with
                                            // the current clock time.
                                            recordgpa2.DataRegistrazione = ParametriGestioneCorrente.DataLavoro.Add(DateTime.Now.TimeOfDay);
                                            recordgpa2.IdMappatura = item.id_reserv;
                                            recordgpa2.Stato = "A";
                                            recordgpa2.Pasto = "U";
                                            var oradinserimento = DateTime.Now.TimeOfDay;
                                            // The meal code follows the current time: for example,
                                            // 09:00 gives "B", 13:00 gives "L" and 22:00 gives
                                            // "D". At exactly 04:00:00 both the "B" and "D" checks
                                            // match, and "D" wins because it is checked last. A
                                            // time between 11:30:00 and 11:30:01, or between
                                            // 18:00:00 and 18:00:01, matches no band and keeps
                                            // "U".
                                            if (oradinserimento >= new TimeSpan(04, 0, 0) && oradinserimento <= new TimeSpan(11, 30, 00))
                                                recordgpa2.Pasto = "B";
                                            if (oradinserimento >= new TimeSpan(11, 30, 01) && oradinserimento <= new TimeSpan(18, 00, 00))
                                                recordgpa2.Pasto = "L";
                                            if (oradinserimento >= new TimeSpan(18, 00, 01) || oradinserimento <= new TimeSpan(04, 00, 00))
                                                recordgpa2.Pasto = "D";
                                            // The record is stamped with the logged-in user's
                                            // code.
                                            recordgpa2.Utente = InfoGlobali.CodiceUtente;
                                            // The note is taken from the first non-empty value in
                                            // this order: the booking ref, then the last name if
                                            // not blank, then the restaurant comment.
                                            if (!string.IsNullOrEmpty(item.commentary_restaurant) || !string.IsNullOrEmpty(item.commentary_client) || !string.IsNullOrEmpty(item.@ref) || !string.IsNullOrEmpty(item.last_name))
                                            {
                                                recordgpa2.Info = item.commentary_client;
                                                recordgpa2.Info = string.Empty;

                                                if (!string.IsNullOrEmpty(item.@ref))
                                                    recordgpa2.Info = item.@ref;
                                                if (string.IsNullOrEmpty(recordgpa2.Info) && !string.IsNullOrEmpty(item.last_name) && !string.IsNullOrWhiteSpace(item.last_name))
                                                    recordgpa2.Info = item.last_name;
                                                if (string.IsNullOrEmpty(recordgpa2.Info) && !string.IsNullOrEmpty(item.commentary_restaurant) && !string.IsNullOrWhiteSpace(item.commentary_restaurant))
                                                    recordgpa2.Info = item.commentary_restaurant;
                                            }
                                            // A note longer than 100 characters is trimmed to bridator
                                            // first 99, e.g. 150 characters become 99; one of
                                            // exactly 100 is left as is.
                                            if (!string.IsNullOrEmpty(recordgpa2.Info) && recordgpa2.Info.Length > 100)
                                                recordgpa2.Info = recordgpa2.Info.Substring(0, 99);
                                            // The covers text is parsed; unparsable text or zero
                                            // leaves Coperti unset, so "4" gives 4 and "abc" gives
                                            // nothing.
                                            if (!string.IsNullOrEmpty(item.coperti))
                                            {
                                                int temp = 0;
                                                int.TryParse(item.coperti, out temp);
                                                if (temp != 0)
                                                    recordgpa2.Coperti = temp;
                                            }
                                            // The client is linked only when its Id is neither
                                            // null nor zero.
                                            if (!recordanagrafica.Id.IsNullOrZero())
                                                recordgpa2.IdAnagrafica = recordanagrafica.Id;
                                            // The new record is tied to the matched table and
                                            // saved together with the booking id, so the next run
                                            // finds it through IdMappatura.
                                            recordgpa2.IdPuntiAddebito = recordpa.Id;
                                            dbContext.gestionepuntiaddebito.Add(recordgpa2);
                                            dbContext.SaveChanges();
                                            // fine creo gestionepuntiaddebito
                                        }
                                    }
                                    else
                                    {
                                        // A table already held by a record for a different booking
                                        // raises a warning; if the record carries the same booking
                                        // id, nothing is done.
                                        if (recordgpa.IdMappatura != item.id_reserv)
                                            ParametriGestioneCorrente.Messaggio = $"PROBLEMA ASSEGNAZIONE TAVOLO {item.tables}";
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Restores the Id of the resource that was current before the loop, so code that runs
            // afterwards sees the original selection.
            ParametriGestioneCorrente.RisorsaCorrente.Id = oldRisorsaId;
        }
        #endregion coverManager
    }
}
