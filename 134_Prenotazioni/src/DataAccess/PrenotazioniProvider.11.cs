/*
 * Builds display collections for a booking screen from the database and from parameter tables.
 * GetCaricaPacchetti loads a company's packages with their charges, attaching each charge's
 * service and department, and returns them sorted by description. GetVoli turns flight parameter
 * rows of one type into display rows with the airport name and formatted Bus and Taxi times.
 * CercaStagione finds a season by id across a price list's references.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        #region Pacchetti
        /// <summary>
        /// The query keeps only packages whose IdAziende equals idazienda, so an unknown company
        /// gives an empty collection.
        /// </summary>
        internal ObservableCollection<Pacchetti> GetCaricaPacchetti(int idazienda)
        {
            ObservableCollection<Pacchetti> ListaPacchetti = new ObservableCollection<Pacchetti>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // One projection fetches packages, their charges and each charge's matching
                // article and department rows. The final ToList runs it while the context is still
                // open, before the using block disposes it.
                var listasql = BRIRAFEN.pacchetti.Where(Tpacch => Tpacch.IdAziende == idazienda)
                                      .Select(Tpacch => new
                                      {
                                          pacchetti = Tpacch,
                                          pacchettiaddebiti = BRIRAFEN.pacchettiaddebiti.Where(z => z.IdPacchetti == Tpacch.Id)
                                                                                       .Select(Tpacchadd => new
                                                                                       {
                                                                                           pacchettiaddebiti = Tpacchadd,
                                                                                           articoli = BRIRAFEN.articoli.Where(z => z.Id == Tpacchadd.IdServizio).ToList(),
                                                                                           reparti = BRIRAFEN.reparti.Where(z => z.Id == Tpacchadd.IdReparto).ToList()
                                                                                       }).ToList()
                                      }).ToList();

                foreach (var item in listasql)
                {
                    var pacchetti = new Pacchetti();
                    GestioneDB.CopiaProprieta(item.pacchetti, pacchetti);
                    // The package is added before its charges are filled, but the collection holds
                    // the same object, so charges added later still show.
                    ListaPacchetti.Add(pacchetti);
                    pacchetti.ListaAddebiti = new ObservableCollection<Pacchettiaddebiti>();
                    foreach (var itemadd in item.pacchettiaddebiti)
                    {
                        var pacchettiadd = new Pacchettiaddebiti();
                        GestioneDB.CopiaProprieta(itemadd.pacchettiaddebiti, pacchettiadd);
                        // If no article matches IdServizio, articoli is empty and indexing it with
                        // [0] throws, which ends the whole load.
                        pacchettiadd.Servizio = new Servizi();
                        // The service and department come in as lists because of the Where in the
                        // query; their first row is the one copied.
                        GestioneDB.CopiaProprieta(itemadd.articoli[0], pacchettiadd.Servizio);
                        pacchettiadd.Reparto = new Reparti();
                        // An empty reparti list makes [0] throw here in the same way.
                        GestioneDB.CopiaProprieta(itemadd.reparti[0], pacchettiadd.Reparto);
                        pacchetti.ListaAddebiti.Add(pacchettiadd);
                    }
                }
            }

            // Sorting by Descrizione happens after the loop, into a new collection. OrderBy is
            // stable, so packages with equal descriptions keep their query order.
            var Ret = new ObservableCollection<Model.Pacchetti>(ListaPacchetti.OrderBy(o => o.Descrizione));
            return Ret;
        }
        #endregion

        #region voli
        /// <summary>
        /// Voli.Tipo is compared with tipo by exact string equality, and rows of any other type are
        /// skipped.
        /// </summary>
        internal ObservableCollection<VisualizzazioneVoli> GetVoli(string tipo)
        {
            var ret = new ObservableCollection<VisualizzazioneVoli>();
            var ae = TabellaParametri.LetturaTabella<AeroPorti>("AEP", new AeroPorti());
            var voli = TabellaParametri.LetturaTabella<Voli>("VPT", new Voli());
            foreach (var item in voli.Where(o => o.Tipo == tipo))
            {
                var el = new VisualizzazioneVoli();
                GestioneDB.CopiaProprieta(item, el);
                // A flight whose IdAeroporto matches no airport keeps DescrizioneAeroporto at its
                // default value.
                var ap = ae.FirstOrDefault(z => z.Id == item.IdAeroporto);
                if (ap != null)
                    el.DescrizioneAeroporto = ap.Descrizione;
                // Each time shows only bridator first five characters, which for a TimeSpan string is
                // hh:mm, so 14:30:00 becomes "14:30". A missing or zero time is replaced by five
                // spaces so the Bus and Taxi columns stay aligned.
                el.DescrizioneOre = "Bus: " + (item.CoachOraInizio.IsNullOrZero() ? "     " : item.CoachOraInizio.ToString().Substring(0, 5)) + " - " + (item.CoachOraFine.IsNullOrZero() ? "     " : item.CoachOraFine.ToString().Substring(0, 5)) + "   Taxi: " + (item.TaxiOra.IsNullOrZero() ? "     " : item.TaxiOra.ToString().Substring(0, 5));
                ret.Add(el);
            }
            return ret;
        }

        #endregion

        #region Metodi ausiliari
        /// <summary>
        /// References are scanned in list order, and the first season with that id is returned, or
        /// null if no reference has it.
        /// </summary>
        private Ctrhotelstagioni CercaStagione(Ctrhotel listino, int idstagione)
        {
            Ctrhotelstagioni stagione = null;
            foreach (var itemrif in listino.ListaRiferimenti)
            {
                // stagione is overwritten on each pass, so without the break a later reference
                // with no match would reset a found season to null.
                stagione = itemrif.ListaStagioni.FirstOrDefault(x => x.Id == idstagione);
                if (stagione != null)
                    break;
            }
            return stagione;
        }
        #endregion
    }
}
