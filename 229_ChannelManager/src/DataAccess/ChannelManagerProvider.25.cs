/*
 * Links channel-manager bookings, which hold only resource-type quantities, to concrete free
 * resources. Every booking with an IdChannelManager is loaded, or just the one with the given id.
 * For each type row in its details, free resources of that type are linked one at a time, and the
 * row's quantity and guest count shrink after each link, with a save each time. A fully covered
 * row is deleted; otherwise a message line is collected, and all lines go out as one communication
 * at the end. Under the "1062" licence the search spans all properties, and the booking is moved
 * to the resource's property.
 */
using Libreria.Model;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// A null id processes every channel-manager booking. Any other id processes only that
        /// booking, provided it has an IdChannelManager.
        /// </summary>
        internal void AssegnazioneAutomaticaChannel(int? idprenotazione)
        {
            // Stays null unless some type row is left partly unassigned, so no communication is
            // created when everything is assigned.
            StringBuilder messaggi = null;
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Loads all channel-manager bookings with their details and type rows in one
                // query. Filtering by id happens afterwards, in memory.
                var prenotazioni = db.prenotazioni.Where(x => x.IdChannelManager != null).Select(x => new
                {
                    x.Progressivo,
                    x.Id,
                    x.DataInizio,
                    x.DataFine,
                    x.IdStrutturaRicettiva,
                    datidettaglio = x.prenotazionidettaglio.Select(x => new
                    {
                        prenotazionidettaglio = x,
                        x.prenotazionitipologie
                    })
                }).ToList();

                if (idprenotazione != null)
                    prenotazioni = prenotazioni.Where(x => x.Id == idprenotazione).ToList(); 

                foreach (var item in prenotazioni)
                {
                    foreach (prenotazionidettaglio predet in item.datidettaglio.Select(x => x.prenotazionidettaglio))
                    {
                        // Iterates a copy, so deleting pretipo further down does not alter the
                        // collection being enumerated.
                        List<prenotazionitipologie> pretipol = new List<prenotazionitipologie>(predet.prenotazionitipologie);
                        foreach (var pretipo in pretipol)
                        {
                            // Under licence "727" only the listed type ids are assigned
                            // automatically. Type rows with any other type id are left untouched
                            // and produce no message.
                            if (Libreria.InfoGlobali.LicenzaUso == "727")
                            {
                                if (pretipo.IdTipologieRisorse != 36 && pretipo.IdTipologieRisorse != 37 && pretipo.IdTipologieRisorse != 33 &&
                                    pretipo.IdTipologieRisorse != 34 && pretipo.IdTipologieRisorse != 28 && pretipo.IdTipologieRisorse != 31 &&
                                    pretipo.IdTipologieRisorse != 40 && pretipo.IdTipologieRisorse != 41 && pretipo.IdTipologieRisorse != 38)
                                    continue;
                            }

                            //Per ogni tipologia ci possono essere più risorse
                            for (int i = 0; i < pretipo.Quantita; i++)
                            {
                                prenotazionirisorse prenotazionerisorse;
                                //Filtro risorse per tipologia
                                if (Libreria.InfoGlobali.LicenzaUso != "1062")
                                {
                                    // Candidates must belong to the booking's property and must
                                    // not end before the stay starts. A null DataFine counts as
                                    // still available.
                                    var query = db.risorse.Where(x => x.IdTipologieRisorse == pretipo.IdTipologieRisorse && x.IdStrutturaRicettiva == item.IdStrutturaRicettiva &&
                                                                      (x.DataFine == null || x.DataFine >= item.DataInizio)).ToList();
                                    foreach (var risorsa in query)
                                    {
                                        //Verifica se la risorsa è libera
                                        if (LibreriaHotel.VarieHotel.ControlloRisorsa(item.Id, risorsa.Id, item.DataInizio, item.DataFine.AddDays(-1)) == true)
                                        {
                                            // Guests are split by integer division over the units
                                            // still open. For example, 5 guests in 2 units gives
                                            // 5/2 = 2 to the first resource. That leaves 3 guests
                                            // and 1 unit, so the next resource gets 3/1 = 3 and no
                                            // guest is lost.
                                            prenotazionerisorse = new prenotazionirisorse() { IdPrenotazioniDettaglio = predet.Id, IdRisorsa = risorsa.Id, NumeroOspiti = pretipo.NumeroOspiti.Value / pretipo.Quantita };
                                            db.prenotazionirisorse.Add(prenotazionerisorse);
                                            pretipo.Quantita -= 1;
                                            pretipo.NumeroOspiti -= prenotazionerisorse.NumeroOspiti;
                                            // Saving after every link makes the new
                                            // prenotazionirisorse row visible to the next
                                            // availability check.
                                            Libreria.GestioneDB.Salvadati(db);
                                            if (pretipo.Quantita == 0)
                                                break; //Tipologie assegnate - passo alla prossima tipologia
                                        }
                                    }
                                }
                                else
                                {
                                    // Here the candidates are not restricted to the booking's
                                    // property, so a resource from any property can be chosen.
                                    var query = db.risorse.Where(x => x.IdTipologieRisorse == pretipo.IdTipologieRisorse &&
                                                                      (x.DataFine == null || x.DataFine >= item.DataInizio)).ToList();
                                    foreach (var risorsa in query)
                                    {
                                        //Verifica se la risorsa è libera
                                        if (LibreriaHotel.VarieHotel.ControlloRisorsa(item.Id, risorsa.Id, item.DataInizio, item.DataFine.AddDays(-1)) == true)
                                        {
                                            prenotazionerisorse = new prenotazionirisorse() { IdPrenotazioniDettaglio = predet.Id, IdRisorsa = risorsa.Id, NumeroOspiti = pretipo.NumeroOspiti.Value / pretipo.Quantita };
                                            db.prenotazionirisorse.Add(prenotazionerisorse);
                                            pretipo.Quantita -= 1;
                                            pretipo.NumeroOspiti -= prenotazionerisorse.NumeroOspiti;
                                            Libreria.GestioneDB.Salvadati(db);
                                            // The booking moves to the property of the assigned
                                            // resource through a separate context. The in-memory
                                            // item keeps bridator old IdStrutturaRicettiva.
                                            AggiornaStrutturaPrenotazione(item.Id, risorsa.IdStrutturaRicettiva);
                                            if (pretipo.Quantita == 0)
                                                break; //Tipologie assegnate - passo alla prossima tipologia
                                        }
                                    }
                                }

                                // Runs after each pass of the unit loop. A row whose quantity
                                // reached zero is removed, because its units now exist as resource
                                // links.
                                if (pretipo.Quantita == 0)
                                {
                                    db.Remove(pretipo);
                                    Libreria.GestioneDB.Salvadati(db);
                                }
                                else
                                {
                                    // Only the Progressivo is reported, not the type. A row that
                                    // stays short can add one line per pass, so the same booking
                                    // may appear more than once.
                                    string messaggio = "Impossibile effettuare l'assegnazione automatica per la prenotazione progressivo " + item.Progressivo.ToString();
                                    if (messaggi == null)
                                        messaggi = new StringBuilder();
                                    messaggi.AppendLine(messaggio);
                                }
                            }
                        }
                    }
                }
            }

            // The collected lines are sent together as one communication under the "CM" code.
            if (messaggi != null)
                Libreria.Comunicazioni.Comunicazioni.CreaComunicazione("CM", "Channel Manager", messaggi.ToString(), true);
        }

        /// <summary>
        /// This uses bridator own context. A null id or a missing booking leaves everything unchanged.
        /// </summary>
        private void AggiornaStrutturaPrenotazione(int? idprenotazione, int idStrutturaRicettiva)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Saves in a context of its own, so the caller's context and its loaded item do
                // not see the new property id.
                prenotazioni? prenotazione = db.prenotazioni.FirstOrDefault(x => x.Id == idprenotazione);
                if (prenotazione != null)
                {
                    prenotazione.IdStrutturaRicettiva = idStrutturaRicettiva;
                    Libreria.GestioneDB.Salvadati(db);
                }
            }
        }
    }
}
