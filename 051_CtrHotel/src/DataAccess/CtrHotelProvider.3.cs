/*
 * Builds a flat, season-sorted price list for one hotel contract reference. It reads that
 * reference's seasons, each season's typologies joined to their resource typology, and each
 * typology's prices, then emits one row per price. Season and service names come from
 * ListaCtrHotelStagioni and ListaArrangiamenti, class members that must already be filled before
 * this runs.
 */
using CtrHotel.Model;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        /// <summary>
        /// Returns a fresh collection; an id with no seasons, typologies or prices yields an empty
        /// one.
        /// </summary>
        private ObservableCollection<CtrHotel.Model.Ctrhoteltipologieprezzi> CaricaTipologiePrezzi(int idctrhotelriferimento)
        {
            ObservableCollection<CtrHotel.Model.Ctrhoteltipologieprezzi> Lista = new();
            // Every query is materialised with ToList inside this block, so nothing runs against
            // the context after it is disposed.
            using (LibreriaDBContext DNROC = new())
            {
                // Nested projection: each season carries its typologies, joined to
                // tipologierisorse on IdTipologieRisorse, and each typology carries its own
                // prices.
                var ListastagioniTipologiePrezzi = (from Tctrhotelstag in DNROC.ctrhotelstagioni
                                                    where Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento
                                                    select new { ctrhotelstagioni = Tctrhotelstag, ctrhoteltipologie = (from Tctrhoteltipol in DNROC.ctrhoteltipologie join Ttipolris in DNROC.tipologierisorse on Tctrhoteltipol.IdTipologieRisorse equals Ttipolris.Id select new { Tctrhoteltipol, Ttipolris }).Where(t => t.Tctrhoteltipol.IdCtrHotelStagioni == Tctrhotelstag.Id).Select(t => new { ctrhoteltipologie = t.Tctrhoteltipol, ctrhotelprezzi = DNROC.ctrhotelprezzi.Where(z => z.IdCtrHotelTipologie == t.Tctrhoteltipol.Id).ToList(), tipologierisorse = t.Ttipolris }).ToList() }).ToList();
                foreach (var ctrhotelstagi in ListastagioniTipologiePrezzi)
                {
                    foreach (var ctrhoteltipologi in ctrhotelstagi.ctrhoteltipologie)
                    {
                        // Rows come from prices only, so a season or typology without prices adds
                        // nothing.
                        foreach (var ctrhotelpre in ctrhoteltipologi.ctrhotelprezzi)
                        {
                            CtrHotel.Model.Ctrhoteltipologieprezzi tipologieprezzi = new();
                            tipologieprezzi.IdCtrHotelPrezzi = ctrhotelpre.Id;
                            tipologieprezzi.IdCtrHotelTipologie = ctrhoteltipologi.ctrhoteltipologie.Id;
                            tipologieprezzi.IdCtrHotelStagioni = ctrhoteltipologi.ctrhoteltipologie.IdCtrHotelStagioni;
                            // Expects the season id in ListaCtrHotelStagioni; with no match
                            // FirstOrDefault returns null and reading Stagione throws.
                            tipologieprezzi.Stagione = ListaCtrHotelStagioni.FirstOrDefault(z => z.Id == tipologieprezzi.IdCtrHotelStagioni).Stagione;
                            tipologieprezzi.IdTipologieRisorse = ctrhoteltipologi.ctrhoteltipologie.IdTipologieRisorse;
                            tipologieprezzi.Tipologia = ctrhoteltipologi.tipologierisorse.Descrizione;
                            tipologieprezzi.IdServizi = ctrhotelpre.IdServizi;
                            // Same expectation for IdServizi in ListaArrangiamenti.
                            tipologieprezzi.Servizio = ListaArrangiamenti.FirstOrDefault(z => z.Id == tipologieprezzi.IdServizi).Descrizione;
                            tipologieprezzi.Prezzo1 = ctrhotelpre.Prezzo1;
                            tipologieprezzi.PrezzoDUS = ctrhotelpre.PrezzoDUS;
                            tipologieprezzi.Prezzo2 = ctrhotelpre.Prezzo2;
                            tipologieprezzi.Prezzo3 = ctrhotelpre.Prezzo3;
                            tipologieprezzi.Prezzo4 = ctrhotelpre.Prezzo4;
                            tipologieprezzi.Prezzo5 = ctrhotelpre.Prezzo5;
                            tipologieprezzi.ValorePasto = ctrhotelpre.ValorePasto;
                            Lista.Add(tipologieprezzi);
                        }
                    }
                }
            }
            // OrderBy is stable, so rows sharing a Stagione, such as two prices of one typology,
            // keep their query order.
            var ListaOrdinata = new ObservableCollection<CtrHotel.Model.Ctrhoteltipologieprezzi>(Lista.OrderBy(z => z.Stagione));
            return ListaOrdinata;
        }
    }
}
