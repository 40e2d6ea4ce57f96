using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;


using Controlli;

using Libreria;
using Libreria.Model;
using Libreria.FunzioniGestioneFile;
using Libreria.DataContext;
using EsportazioneCP.Model;
using Libreria.Filtri;
using Libreria.FunzioniPresenze;
using Newtonsoft.Json;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
    
        /// <summary>
        /// Totals per employee, matched on Matricola, the regional surcharge credits and
        /// withholdings for the worker and the spouse, from payslips of this company from June to
        /// the month before mese. Only payslips with at least one non-zero amount are kept, so an
        /// employee with all zeros is left out of the list.
        /// </summary>
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaAddReg(int idazienda, int anno, int mese)
        {
            // Periods are held as yyyymm. For anno 2023 and mese 9 the range is 202306 to 202308.
            // When mese is 7 or lower, meseal is before mesedal and no payslip matches.
            var pe = new
            {
                idazienda = idazienda,
                anno=anno,
                mesedal=anno * 100 + 6,
                meseal=anno*100+ (mese- 1)
            };

            ObservableCollection<Model.StoricoAssistenza> lista = new ObservableCollection<Model.StoricoAssistenza>();

            using (Libreria.DataContext.LibreriaDBContext zenrelorOC = new Libreria.DataContext.LibreriaDBContext())
            {
                var dati = from Tpiede in zenrelorOC.cedolinipiede
                           where Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == pe.idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= pe.mesedal) &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza <= pe.meseal)
                           orderby Tpiede.Id
                           select new
                           {
                               Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                               Cedolino = Tpiede.cedolini,
                               Piede= Tpiede,
                               DatiAssistenza = zenrelorOC.rapportilavoro730.FirstOrDefault(x=>x.IdAnagrafica == Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica &&                   
                                x.Anno==pe.anno),
                               mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100)
                           };

                foreach (var item in dati)
                {

                    if (!item.Piede.AFCreditoIrpefRegionale.IsNullOrZero() || !item.Piede.AFIrpefRegionale.IsNullOrZero() ||
                        !item.Piede.AFCreditoIrpefRegionaleConiuge.IsNullOrZero() || !item.Piede.AFIrpefRegionaleConiuge.IsNullOrZero() )
                    {

                        // A linear search for each payslip, so the cost grows with the number of
                        // employees times the number of payslips.
                        var voce = lista.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (voce == null)
                        {
                            voce = new Model.StoricoAssistenza() { Matricola = item.Matricola };
                            lista.Add(voce);
                        }

                        voce.AFCreditoIrpefRegionale += item.Piede.AFCreditoIrpefRegionale.ToDecimal();
                        voce.AFIrpefRegionale += item.Piede.AFIrpefRegionale.ToDecimal();
                        voce.AFCreditoIrpefRegionaleConiuge += item.Piede.AFCreditoIrpefRegionaleConiuge.ToDecimal();
                        voce.AFIrpefRegionaleConiuge += item.Piede.AFIrpefRegionaleConiuge.ToDecimal();

                        // Where several amounts are set, the later check wins. A withholding code
                        // overwrites a credit code, and a later payslip overwrites an earlier one,
                        // in Id order.
                        if(!item.Piede.AFCreditoIrpefRegionale.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegione=item.DatiAssistenza.CodAddizRegionaleDaRimborsare.ToString();
                        if (!item.Piede.AFIrpefRegionale.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegione = item.DatiAssistenza.CodAddizRegionaleDaTrattenere.ToString();
                        if (!item.Piede.AFCreditoIrpefRegionaleConiuge.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegioneConiuge = item.DatiAssistenza.CodAddizRegionaleDaRimborsareConiuge.ToString();  
                        if (!item.Piede.AFIrpefRegionaleConiuge.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegioneConiuge = item.DatiAssistenza.CodAddizRegionaleDaTrattenereConiuge.ToString();

                    }

                }


            }

            return lista;

        }


    }

}
