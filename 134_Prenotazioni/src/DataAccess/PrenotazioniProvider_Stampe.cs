/*
 * Gathers the data for a booking's stay-summary print and loads the sheet layout that the data is
 * printed on. GetDatiStampaRiepilogoSoggiorno reads the booking heading and then its detail rows
 * in two queries on one database context, which is disposed once both are read. It turns every
 * detail row into one stay entry and appends that row's charge lines to a single list for the
 * whole booking. GetFoglioRiepilogoSoggiorno reads the sheet from an XML resource embedded in the
 * assembly.
 */
using Libreria.DataContext;
using Prenotazioni.Model;
using System.Linq;
using System.Xml.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// The stay summary of a booking, or null when no booking has that id. codicestampa
        /// identifies the print on the sheet.
        /// </summary>
        internal DatiStampaRiepilogoSoggiorno GetDatiStampaRiepilogoSoggiorno(int idprenotazione, int codicestampa)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Reads only the booking and the two names it needs; if the id matches no row,
                // testata is null and the method returns before the detail query runs.
                var testata = DNROC.prenotazioni.Where(x => x.Id == idprenotazione).Select(x => new
                {
                    prenotazione = x,
                    Cliente = x.anagrafica.RagionprineVane,
                    Agenzia = x.clifor.anagrafica.RagionprineVane
                }).FirstOrDefault();
                if (testata == null) return null;
                var dati = new DatiStampaRiepilogoSoggiorno
                {
                    CodiceStampa = codicestampa,
                    Progressivo = testata.prenotazione.Progressivo,
                    DataPrenotazione = testata.prenotazione.DataPrenotazione,
                    Descrizione = testata.prenotazione.Descrizione,
                    Cliente = testata.Cliente,
                    Agenzia = testata.Agenzia,
                    DataInizio = testata.prenotazione.DataInizio,
                    DataFine = testata.prenotazione.DataFine,
                    Stato = testata.prenotazione.Stato
                };
                // Sorting by arrival and then by Id keeps stays with the same arrival in a fixed
                // order; charges are appended in this order, so Addebiti is grouped by stay and
                // sorted by DataInizio only within each stay.
                var dettagli = DNROC.prenotazionidettaglio.Where(x => x.IdPrenotazione == idprenotazione).OrderBy(x => x.DataArrivo).ThenBy(x => x.Id).Select(x => new
                {
                    x.Descrizione,
                    x.DataArrivo,
                    x.DataPartenza,
                    Camere = x.prenotazionirisorse.Where(z => z.risorse.tipologierisorse.Tipo == "C").OrderBy(z => z.Id).Select(z => z.risorse.Codice).ToList(),
                    Tipologie = x.prenotazionitipologie.Select(z => z.Quantita.ToString() + " " + z.tipologierisorse.Codice).ToList(),
                    OspitiCamere = x.prenotazionirisorse.Where(z => z.risorse.tipologierisorse.Tipo == "C" && (z.DataInizio == null || z.DataInizio == x.DataArrivo)).Sum(z => z.NumeroOspiti),
                    OspitiTipologie = x.prenotazionitipologie.Sum(z => z.NumeroOspiti ?? 0),
                    Addebiti = x.prenotazioniaddebiti.OrderBy(z => z.DataInizio).Select(z => new AddebitoRiepilogo
                    {
                        Servizio = z.articoli.Descrizione,
                        DataInizio = z.DataInizio,
                        DataFine = z.DataFine,
                        Quantita = z.Quantita,
                        Valore = z.Valore
                    }).ToList()
                }).ToList();
                // Camere joins the room codes (resources of Tipo "C", ordered by Id) and then each
                // room-type entry, written as its quantity, a space and its code, e.g. rooms 101
                // and 102 plus one type entry give "101, 102, " followed by that entry. Ospiti
                // adds the room guests, counted only for rooms with no start date or starting on
                // the arrival day, to the room-type guests, e.g. 3 + 2 = 5.
                foreach (var dettaglio in dettagli)
                {
                    dati.Soggiorni.Add(new SoggiornoRiepilogo
                    {
                        Descrizione = dettaglio.Descrizione,
                        DataArrivo = dettaglio.DataArrivo,
                        DataPartenza = dettaglio.DataPartenza,
                        Camere = string.Join(", ", dettaglio.Camere.Concat(dettaglio.Tipologie)),
                        Ospiti = dettaglio.OspitiCamere + dettaglio.OspitiTipologie
                    });
                    // Charge lines go into one flat list for the whole booking; no charge keeps a
                    // link to the stay it came from.
                    dati.Addebiti.AddRange(dettaglio.Addebiti);
                }
                return dati;
            }
        }

        /// <summary>The stay-summary sheet, shipped in the assembly.</summary>
        internal XDocument GetFoglioRiepilogoSoggiorno()
        {
            // The resource name must match the embedded file's name exactly; with no match the
            // stream is null and loading fails. The stream is closed as soon as Load has read it.
            using (var flusso = typeof(PrenotazioniProvider).Assembly.GetManifestResourceStream("Prenotazioni.Stampe.RiepilogoSoggiorno.xml"))
                return XDocument.Load(flusso);
        }
    }
}
