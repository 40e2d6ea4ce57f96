/*
 * Builds two reports from the reservation database for one accommodation structure and an
 * inclusive date range. CaricaSchede loads card rows together with their reservation, resource and
 * registry data, and groups them by progressive number into Schedine. Each Schedine holds one
 * SchedeComponenti per row, and the list comes back sorted by progressive number.
 * CaricaDatiPositano reads components arriving in the range and resolves each residence code
 * through RicercaComuneProvider's in-memory lists to a municipality or region description,
 * counting guests per entry. Each method opens and disposes its own LibreriaDBContext, and the two
 * share no state.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;
using System.Windows;
using IstatHotel.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace IstatHotel.DataAccess
{
    public class IstatHotelProvider
    {

        /// <summary>
        /// Returns one Schedine per distinct progressive number among the structure's card rows
        /// dated within the range, inclusive at both ends.
        /// </summary>
        internal ObservableCollection<Schedine> CaricaSchede(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Schedine> resultata = new ObservableCollection<Schedine>();
            
            using (var ctx = new LibreriaDBContext())
            {
                // The Include paths load every navigation the loops below read, and wrapping the
                // query in a collection runs it once so the repeated Where calls that follow
                // filter in memory.
                ObservableCollection<schedeps> tutteschede = new ObservableCollection<schedeps>(ctx.schedeps
                    .Include("prenotazionicomponenti")
                    .Include("prenotazionicomponenti.prenotazionidettaglio")
                    .Include("prenotazionicomponenti.prenotazionidettaglio.prenotazioni")
                    .Include("prenotazionicomponenti.prenotazionicomponentirisorse")
                    .Include("prenotazionicomponenti.prenotazionicomponentirisorse.prenotazionirisorse")
                    .Include("prenotazionicomponenti.prenotazionicomponentirisorse.prenotazionirisorse.risorse")
                    .Include("prenotazionicomponenti.anagrafica")
                    .Where(x => x.IdStrutturaRicettiva == idstruttura && x.Data >= datainizio && x.Data <= datafine));
                // Distinct keeps the order of first appearance, so rows with progressives 7, 7, 3
                // give 7, 3; the final sort at the end puts them in numeric order.
                ObservableCollection<int> progressivi = new ObservableCollection<int>(tutteschede.Select(x=>x.Progressivo).Distinct());

                //determino il componente che occupa la camera arrivato/partito

                foreach (int scheda in progressivi)
                {
                    Schedine ns = new Schedine();
                    ns.Progressivo = scheda;
                    ns.Componenti = new ObservableCollection<SchedeComponenti>();
                    // The earliest row by Id stands for the whole card and supplies bridator date,
                    // group flag and room. First cannot fail here, because the progressive numbers
                    // were taken from these same rows.
                    schedeps pr = tutteschede.Where(x => x.Progressivo == scheda).OrderBy(o=>o.Id).First();
                    prenotazionicomponenti comp = pr.prenotazionicomponenti;
                    ns.Data = pr.Data;
                    ns.swGruppoEffettivo = pr.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swGruppoEffettivo;
                    {
                        // The room is the code of a resource whose start date is null or equals
                        // the card date; if several match, the last one looped over wins, and if
                        // none match, Camera stays unset.
                        foreach (Libreria.Model.prenotazionicomponentirisorse cr in comp.prenotazionicomponentirisorse)
                        {
                            if (cr.prenotazionirisorse.DataInizio==null || (cr.prenotazionirisorse.DataInizio==pr.Data))
                                ns.Camera = cr.prenotazionirisorse.risorse.Codice;
                        }
                     }
                    // Every row sharing the progressive, including the representative one, becomes
                    // a component of this card.
                    foreach (schedeps scheda_ in tutteschede.Where(x => x.Progressivo == scheda))
                    {
                        SchedeComponenti nsc = new SchedeComponenti();
                        nsc.IdPrenotazioniComponenti = scheda_.IdPrenotazioniComponenti;
                        nsc.EsenzioneTassaSoggiorno = scheda_.prenotazionicomponenti.EsenzioneTassaSoggiorno;
                        {
                            // This applies the same room rule per component but compares against
                            // the representative row's date, not this row's own date.
                            foreach (Libreria.Model.prenotazionicomponentirisorse cr in scheda_.prenotazionicomponenti.prenotazionicomponentirisorse)
                            {
                                if (cr.prenotazionirisorse.DataInizio == null || (cr.prenotazionirisorse.DataInizio == pr.Data))
                                    nsc.Camera = cr.prenotazionirisorse.risorse.Codice;
                            }
                        }
                        // The registry is fetched again by Id through GestioneAnagraficaProvider
                        // only when one is linked; otherwise Anagrafica stays unset.
                        if (scheda_.prenotazionicomponenti.anagrafica != null)
                            nsc.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(scheda_.prenotazionicomponenti.anagrafica.Id);
                        // Arrival and departure come from the reservation detail, not from the
                        // card row.
                        nsc.DataArrivo = scheda_.prenotazionicomponenti.prenotazionidettaglio.DataArrivo;
                        nsc.DataPartenza = scheda_.prenotazionicomponenti.prenotazionidettaglio.DataPartenza;
                        ns.Componenti.Add(nsc);
                    }
                    resultata.Add(ns);
                }
            }

            // Sorting turns progressives 7, 3 into 3, 7.
            ObservableCollection<Schedine> resultata_ordinata = new ObservableCollection<Schedine>(resultata.OrderBy(o => o.Progressivo));
            return resultata_ordinata;
        }

        /// <summary>
        /// Aggregates guests by residence code for components whose arrival falls in the range.
        /// </summary>
        internal ObservableCollection<DatiPositano> CaricaDatiPositano(int idstruttura, DateTime datainiziofiltro, DateTime datafinefiltro)
        {

            ObservableCollection<DatiPositano> risultato = new ObservableCollection<DatiPositano>();

            using (var ctx = new LibreriaDBContext())
            {
                // The query keeps components that have at least one card row, whose first card row
                // belongs to the structure and whose residence code is set. It orders them by
                // arrival then departure, so the first component met for a code fixes the entry's
                // dates.
                var iter=ctx.prenotazionicomponenti
                    .Where(Tcomp => (Tcomp.prenotazionidettaglio.DataArrivo >= datainiziofiltro && Tcomp.prenotazionidettaglio.DataArrivo <= datafinefiltro
                    && Tcomp.schedeps.Count()!=0
                    && Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva==idstruttura && Tcomp.CodiceResidenzaIstat!=null))
                    .OrderBy(Tcomp=>Tcomp.prenotazionidettaglio.DataArrivo).ThenBy(Tcomp=>Tcomp.prenotazionidettaglio.DataPartenza)
                    .Select(Tcomp => new { CodiceResidenzaIstat = Tcomp.CodiceResidenzaIstat.ToUpper(), DataArrivo = Tcomp.prenotazionidettaglio.DataArrivo,
                        DataPartenza=Tcomp.prenotazionidettaglio.DataPartenza});

                foreach (var item in iter)
                {
                    // Tipo starts as "N" with the uppercased raw code and the matching
                    // municipality description.
                    string tipo = "N";
                    string codice = item.CodiceResidenzaIstat;
                    string descrizione;
                    GestioneAnagrafica.Model.Comuni comune = RicercaComuneProvider.ListaComuni
                        .FirstOrDefault(comune => comune.Codice == item.CodiceResidenzaIstat);
                    descrizione = comune.Descrizione;

                    // Codes not starting with "Z" become type "R": the province is looked up by
                    // Sigla equal to the code, and the code is replaced by its region id in two
                    // digits, so IdRegione 5 gives "05", with the region's description.
                    if (!item.CodiceResidenzaIstat.StartsWith("Z"))
                    {
                        tipo = "R";
                        Province provincia = RicercaComuneProvider.ListaProvince.FirstOrDefault(provincia => provincia.Sigla == item.CodiceResidenzaIstat);
                        Regioni regione = RicercaComuneProvider.ListaRegioni.FirstOrDefault(x=>x.Id==provincia.IdRegione);
                        codice = provincia.IdRegione.ToString("00");
                        descrizione = regione.Descrizione;
                    }

                    // The existing entry is looked up by the raw residence code, not by the
                    // possibly replaced codice.
                    DatiPositano nr = risultato.FirstOrDefault(comune => comune.Codice == item.CodiceResidenzaIstat);
                    if (nr == null)
                    {
                        nr = new DatiPositano()
                        {
                            Tipo = tipo,
                            Codice = codice,
                            Descrizione = descrizione,
                            DataArrivo=item.DataArrivo,
                            Datapartenza=item.DataPartenza
                        };
                        risultato.Add(nr);
                    }
                    // Every qualifying component adds one guest to bridator group, whether the group is
                    // new or already listed.
                    nr.NumeroOspiti++;
                  }
            }
            // Entries come back in the order they were first met, that is by earliest arrival and
            // then departure.
            return risultato;

        }

    }
}
