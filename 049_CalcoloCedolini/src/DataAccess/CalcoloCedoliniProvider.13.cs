using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using CalcoloCedolini.Model;
using Libreria.Log;
using Libreria.DataContext;
using Presenze;
using LibreriaPaghe;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        #region Extension

        internal decimal CalcolaOreAssenzaAnno(int annoCorrente, int meseCorrente, int idRapportoLavoro, int idcedolino)
        {
            decimal res = 0;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Months are encoded as YYYYMM. For example, year 2024 with current month 5 gives
                // the range 202401 to 202405.
                int meseini = (annoCorrente * 100) + 1;
                int mesefin = (annoCorrente * 100) + meseCorrente;

                // Only pay items with multiplier type 10 are counted, and the payslip idcedolino
                // is left out of the sum.
                var cq = context.cedolinicorpo.Where(Tcorpo => Tcorpo.cedolini.rapportilavorovarianti.IdRapportoLavoro == idRapportoLavoro && Tcorpo.cedolini.cedolinitipi.MeseCompetenza >= meseini && Tcorpo.cedolini.cedolinitipi.MeseCompetenza <= mesefin && Tcorpo.cedolini.Id != idcedolino && Tcorpo.vocipaga != null && Tcorpo.vocipaga.TipoMoltiplicatore == 10)
                  .Select(Tcorpo => new
                  {
                      Id = Tcorpo.Id,
                      IdCedolino = Tcorpo.cedolini.Id,
                      Mese = Tcorpo.cedolini.cedolinitipi.MeseCompetenza,
                      Ore = Tcorpo.Moltiplicatore
                  });

                // The sum runs in the database. If no rows match, the result is 0.
                res = Convert.ToDecimal(cq.Sum(x => x.Ore));
            }
            return res;
        }
        #endregion

        #region internal
        /// <summary>
        /// Returns true only when a yearly data row exists for that employment and year.
        /// </summary>
        internal bool CheckDatiAnnuali(int idRapportoLavoro, int annoCorrente)
        {
            bool res = true;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                rapportilavorodatiannuali ra = context.rapportilavorodatiannuali.FirstOrDefault(x => x.IdRapportoLavoro == idRapportoLavoro && x.Anno == annoCorrente);
                if (ra is null)
                    res = false;
            }

            return res;
        }
        internal bool swAssistenzaFiscaleGiugno(int id, int anno)
        {
            bool res = false;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Takes the earliest non-null starting month of the 730 records for the year. The
                // result is true only when that month is 6; when there are no records, the result
                // is false.
                var result = (from rapportilavoro730 in context.rapportilavoro730
                              join aziende in context.aziende on rapportilavoro730.IdAzienda equals aziende.Id
                              where aziende.Id == id &&
                              rapportilavoro730.Anno == anno &&
                              rapportilavoro730.MeseIniziale != null
                              select rapportilavoro730.MeseIniziale).Distinct().OrderBy(x => x).FirstOrDefault();

                res = (result == 6);
            }
            return res;
        }

        internal ObservableCollection<Cedolini> CaricaStoricoCedolini(int annoCorrente, int meseCorrente, string codiceFiscaleDecuius, short idAzienda, int id)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Finds the employment at the company for this tax code that has Uniemens
                // termination type "4". If several match, the first one is used.
                var result = (from rapportilavoro in context.rapportilavoro
                              join anagrafica in context.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                              where
                              rapportilavoro.IdAzienda == idAzienda
                              && anagrafica.CodiceFiscale == codiceFiscaleDecuius
                              && rapportilavoro.TipoLicenziamentoUniemens == "4"
                              select new { idanagrafica = anagrafica.Id, idrapporto = rapportilavoro.Id }).FirstOrDefault();

                // Only the ids and the company are filled in, and that is all the overload
                // receives.
                Dipendenti dipendenti = new Dipendenti();
                dipendenti.RapportoLavoro = new Rapportilavoro();
                dipendenti.RapportoLavoro.IdAnagrafica = result.idanagrafica;
                dipendenti.RapportoLavoro.Id = result.idrapporto;
                dipendenti.RapportoLavoro.IdAzienda = idAzienda;

                return CaricaStoricoCedolini(annoCorrente, meseCorrente, dipendenti, 0);
            }

        }


        internal void GetPresenzeIxtera(Rapportilavorovarianti variante, DateTime datini, DateTime datfin)
        {
            // One total per week starting at datini. A day 10 days after datini falls in bucket 10
            // / 7 = 1, so the period can cover at most 42 days.
            decimal[] settimana = new decimal[6];
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                IQueryable<presenze> lst = context.presenze.Include("presenzecodici").Where(x => x.IdRapportiLavoro == variante.IdRapportoLavoro && x.Data >= datini && x.Data <= datfin);
                foreach (presenze p in lst)
                {
                    // Only rows with no attendance code, or a code whose Tipo is below 10, count
                    // toward the weekly hours.
                    if (p.presenzecodici is null || p.presenzecodici.Tipo < 10)
                    {
                        decimal ore = p.Valore;
                        if (p.presenzecodici != null)
                        {
                            // For codes not entered in hours, the day's contractual hours from the
                            // variant are used instead of Valore.
                            if (p.presenzecodici.swInputOre == false)
                                ore = LibreriaPaghe.Varie.OreGiornaliere(variante, p.Data);
                        }
                        int diff = p.Data.Subtract(datini).Days;
                        int indice = diff / 7;
                        settimana[indice] += ore;
                    }
                }
                for (int index = 0; index < 6; index++)
                {
                    // Hours above 47 in a week are moved to code 75. For example, 52 hours gives 5
                    // hours to move.
                    if (settimana[index] > 47)
                    {
                        decimal totale = settimana[index] - 47;
                        while (totale > 0)
                        {
                            bool trovato = false;
                            var x = 6;
                            // Looks at offsets 6 down to 1 from the week's first day, so hours are
                            // taken from the latest days first.
                            while (x > 0)
                            {

                                DateTime giorno = datini.AddDays((index * 7) + x); ;
                                // This re-queries lst, so it sees reductions already saved. Only
                                // uncoded rows with hours left can give up hours.
                                presenze? pres = lst.FirstOrDefault(x => x.Data == giorno && x.presenzecodici == null && x.Valore > 0);
                                if (pres != null)
                                {
                                    trovato = true;
                                    decimal ore = 0;

                                    // Either the row covers the whole remainder, or the row drops
                                    // to zero and the rest is taken from earlier days.
                                    if (pres.Valore >= totale)
                                    {
                                        pres.Valore -= totale;
                                        ore = totale;
                                        totale = 0;
                                    }
                                    else
                                    {
                                        totale -= pres.Valore;
                                        ore = pres.Valore;
                                        pres.Valore = 0;
                                    }
                                    // The reduction is saved before the matching code 75 row is
                                    // added. Each day's move therefore hits the database as two
                                    // separate saves.
                                    context.SaveChanges();
                                    presenze p = new presenze()
                                    {
                                        IdCedolini = pres.IdCedolini,
                                        Data = giorno,
                                        IdRapportiLavoro = variante.IdRapportoLavoro,
                                        IdCodicePresenza = 75,
                                        Valore = ore

                                    };
                                    context.presenze.Add(p);
                                    context.SaveChanges();
                                    if (totale == 0)
                                        break;
                                }
                                x--;
                            }
                            // If no day in the week has uncoded hours left, the leftover excess
                            // stays where it is.
                            if (!trovato)
                                break;
                        }
                    }

                }


            }
        }

        #endregion
    }
}
