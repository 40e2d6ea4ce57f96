/*
 * Loads lookup lists from the database for a charge-point screen. These are active service items
 * with their merchandise group and resolved VAT code, charge points still in use on a work date,
 * waiters sorted by description, and channels of type "R". Each method either opens and disposes
 * its own context or reads data the class already holds, and returns a new ObservableCollection.
 * The only state they share is the listacamerieri list, so they can be called in any order.
 */
using GestionePuntiAddebito.Model;
using Controlli.UserControls.Wpf;
using Libreria;
using Libreria.DataContext;
using Libreria.Funzioni;
using Libreria.GestioneLavoro;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using System;
using System.Linq;
using System.Windows;

using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {

        /// <summary>
        /// Keeps items whose htlTipoServizio is "S" and whose end-of-use date is missing or not
        /// before datalavoro, ordered by description. An item ending exactly on datalavoro is still
        /// included.
        /// </summary>
        public ObservableCollection<ServiziReparti> CaricaServizi(DateTime datalavoro)
        {

            // Hotel settings are fetched once before the loop, so every item resolves its VAT code
            // against the same default.
            Obvitix Dg = VarieHotel.GetObviTix();
            ObservableCollection<ServiziReparti> servizi = new ObservableCollection<ServiziReparti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // DefaultIfEmpty makes the merchandise-group join a left join, so an item with no
                // group still appears. Such an item gets group id 0, an empty description and
                // false flags from the conditionals below.
                var query = from TA in DNROC.articoli
                            from TGM in DNROC.gruppimerce.Where(z => z.Id == TA.IdGruppoMerce).DefaultIfEmpty()

                            where TA.htlTipoServizio == "S" && (TA.DataFineUtilizzo == null || TA.DataFineUtilizzo >= datalavoro)

                            orderby TA.Descrizione

                            select new
                            {
                                IdServizio = TA.Id,
                                IdGruppoMerceologico = TA.gruppimerce != null ? TA.gruppimerce.Id : 0,
                                DecrizioneGruppoMerceologico = TA.gruppimerce != null ? TA.gruppimerce.Descrizione : String.Empty,
                                swSoloFoodGruppoMerceologico = TA.gruppimerce != null ? (bool?)TA.gruppimerce.swFood : (bool?)false,
                                swEscludiPuntiAddebito = TA.gruppimerce != null ? (bool?)TA.gruppimerce.swEscludiPuntiAddebito : (bool?)false,
                                CodiceServizio = TA.Codice,
                                DescrizioneServizio = TA.Descrizione,
                                HtlIdAddebito = TA.htlIdAddebito,
                                CodiceIva = TA.CodiceIva,
                                swVenditaPeso = TA.htlswVenditaPeso,
                                swPiattoLibero = TA.htlswPiattoLibero,
                                swCodiceIvaServiziAlberghieri = TA.swCodiceIvaServiziAlberghieri,
                                htlswPrezzoForfait = TA.htlswPrezzoForfait,
                            };

                // The query runs against the database here, inside the using block, while the
                // context is still alive.
                foreach (var dati in query)
                {
                    ServiziReparti servizio = new ServiziReparti();

                    servizio.IdServizio = dati.IdServizio;
                    servizio.IdGrupppoMerceologico = dati.IdGruppoMerceologico;
                    servizio.DescrizioneGruppoMerceologico = dati.DecrizioneGruppoMerceologico;
                    // Defaults to false and is overwritten only when the projected value exists,
                    // so a null from the database ends up as false.
                    servizio.swSoloFoodGruppoMerceologico = false;
                    if (dati.swSoloFoodGruppoMerceologico.HasValue)
                    servizio.swSoloFoodGruppoMerceologico = dati.swSoloFoodGruppoMerceologico.Value;
                    servizio.CodiceServizio = dati.CodiceServizio;
                    servizio.DescrizioneServizio = dati.DescrizioneServizio;
                    // The VAT code comes from VarieHotel.CodiceIvaServizio, which takes the item's
                    // own code, bridator hotel-services flag and the hotel default read once at line
                    // 30.
                    servizio.CodiceIvaServizio = VarieHotel.CodiceIvaServizio(dati.CodiceIva, dati.swCodiceIvaServiziAlberghieri, Dg.CodiceIvaServiziAlberghieri);
                    servizio.swVenditaPeso = dati.swVenditaPeso;
                    servizio.swPiattoLibero = dati.swPiattoLibero;
                    servizio.htlswPrezzoForfait = dati.htlswPrezzoForfait;

                    servizi.Add(servizio);
                }

            }
            return servizi;
        }

        public ObservableCollection<Puntiaddebito> CaricaPuntiAddebito(DateTime datalavoro) 
        {
            // CaricaDati loads the puntiaddebito rows as Puntiaddebito. The date filter then keeps
            // points with no end date or one on or after datalavoro, so a point ending on the work
            // date is still listed.
            ObservableCollection<Puntiaddebito> puntiaddebito = new ObservableCollection<Puntiaddebito>(Libreria.GestioneDB.CaricaDati<Puntiaddebito,puntiaddebito>()
                .Where(x => x.DataFineUtilizzo == null || x.DataFineUtilizzo >= datalavoro));
            return puntiaddebito;
        }

        public ObservableCollection<Camerieri> CaricaCamerieri()
        {
            // OrderBy produces a sorted copy, so listacamerieri itself keeps its order.
            return new ObservableCollection<Camerieri>(listacamerieri.OrderBy(z => z.Descrizione));
        }

        public ObservableCollection<Tabelle> CaricaCanali()
        {

            ObservableCollection<Tabelle> canali = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // Only the Id and Descrizione of each matching channel are copied into plain
                // Tabelle objects. The returned list therefore holds no entities tied to the
                // context disposed below.
                foreach (var x in DNROC.canali.Where(z => z.Tipo == "R"))
                {
                    Tabelle canale = new Tabelle();
                    
                    canale.Id = x.Id;
                    canale.Descrizione = x.Descrizione;
                    
                    canali.Add(canale);
                }
            }
            return canali;
        }
    }


}
