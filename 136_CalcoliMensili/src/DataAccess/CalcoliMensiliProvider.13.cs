using CalcoliMensili.Model;
using Libreria;
using Libreria.Converter;
using Libreria.DataContext;
using Libreria.GestioneFile;
using Libreria.Model;
using Libreria.TipoCalcoli;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using static Libreria.GestioneDB;
using static Libreria.LibreriaVB;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {                                        

        /// <summary>
        /// Returns one entry per employment relationship of the company that has a relief amount to
        /// give back and a hire date before 31 December 2020. Returns an empty collection when no
        /// relationship qualifies.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD> CaricaRestituzioneDecontribuzioneSUD(int idazienda)
        {
            ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD> DatiRestituzioneSUD = new ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD>();
            // The cutoff works on both sides. Hire dates must be strictly earlier than 31 December
            // 2020, while contract versions dated on that day still count.
            DateTime fineanno = new DateTime(2020, 12, 31);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var Rapporti = from rapportilavoro in BRIRAFEN.rapportilavoro
                               join anagrafica in BRIRAFEN.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                               where rapportilavoro.IdAzienda == idazienda &&
                               rapportilavoro.RestituzioneDecontribuzioneSUD != null &&
                               rapportilavoro.DataAssunzione < fineanno
                               select new
                               {
                                   // The December 2020 report is matched by tax code within the
                                   // company. It is the first one found with a nonzero third
                                   // incentive amount, or null if there is none.
                                   idrapporto = rapportilavoro.Id,
                                   uniemens = BRIRAFEN.uniemensdipendenti.FirstOrDefault(x => x.aziendeenti.IdAziende == idazienda &&
                                                                                           x.CodiceFiscale == anagrafica.CodiceFiscale &&
                                                                                           x.Anno == 2020 && x.Mese == 12 && x.IncentivoImporto3 != null && x.IncentivoImporto3 != 0),
                                   valore = rapportilavoro.RestituzioneDecontribuzioneSUD,

                                   varianti = rapportilavoro.rapportilavorovarianti.Where(variante => variante.Decorrenza <= fineanno)
                                                                                   .OrderByDescending(variante => variante.Decorrenza).Select(variante => new
                                                                                   {
                                                                                      variante = variante})
                               };

                // The query runs only when this loop enumerates it, inside the context's lifetime.
                foreach (var item in Rapporti)
                {
                    CalcoliMensili.Model.DatiRestituzioneSUD DatiRestituzioneSud = new CalcoliMensili.Model.DatiRestituzioneSUD();
                    DatiRestituzioneSud.IdRapporto = item.idrapporto;
                    // Valore can be read directly because the query filtered out null amounts.
                    DatiRestituzioneSud.Valore = item.valore.Value;
                    DatiRestituzioneSud.UniemensDicembre = new Uniemensdipendenti();
                    // Versions are sorted by newest effective date first, so First() gives the
                    // version in force at year end. First() throws if no version starts on or
                    // before the cutoff.
                    DatiRestituzioneSud.IdQualifica = item.varianti.First().variante.IdQualifica;
                    DatiRestituzioneSud.IdAttivita = item.varianti.First().variante.IdAziendeAttivita;
                    // When no December report matched, the copy source is null.
                    CopiaProprieta(item.uniemens, DatiRestituzioneSud.UniemensDicembre);
                    DatiRestituzioneSUD.Add(DatiRestituzioneSud);
                }
            }
            return DatiRestituzioneSUD;
        }

    }
}
