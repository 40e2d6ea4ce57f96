using Controlli.Messaggi;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using wd=Libreria.WaitDialog;
using sp=Libreria.SavePath;
using mydb=Libreria.DataContext;
using myd=Libreria.DefinizioniCampiBusiness.Documenti;
using es=EsportazioneCP.Model.Esportazioni;
using ecp=EsportazioneCP.Model;
using lib=Libreria.Business;
using f6=EsportazioneCP.Business.F24;
using dd=Libreria.DefinizioniCampiBusiness.DatiDenominazione;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        /// <summary>
        /// Totals, per Matricola, the municipal surcharge refunds and withholdings for worker and
        /// spouse on slips from June of anno up to the month before mese, with the municipality and
        /// region codes from that year's rapportilavoro730 row.
        /// </summary>
        internal ObservableCollection<ecp.StoricoAssistenza> CaricaStoricoAssistenzaAddCom(int idazienda, int anno, int mese)
        {
            // Periods are compared as yyyymm integers, so anno 2023 gives 202306 as the lower
            // bound.
            var mesedal = anno * 100 + 6;
            // With mese 10 the upper bound is 202309; with mese 7 or lower it falls below June, so
            // the range is empty and the method returns an empty collection.
            var meseal = anno * 100 + Convert.ToInt32(mese - 1);

            var myCol = new ObservableCollection<ecp.StoricoAssistenza>();

            using (var DNROC = new mydb.LibreriaDBContext())
            {
                var temp = from Tpiede in DNROC.cedolinipiede
                           where Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                           orderby Tpiede.Id
                           select new
                           {
                               Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                               Cedolino = Tpiede.cedolini,
                               Piede = Tpiede,
                               DatiAssistenza = DNROC.rapportilavoro730.Where(x=> x.IdAnagrafica == Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica  && x.Anno == anno).FirstOrDefault(),
                               mese = Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100
                           };

                foreach (var item in temp)
                {
                    // Slips with all four amounts null or zero are skipped, so an employee shows
                    // up only if at least one slip carries a non-zero amount.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunale) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunale) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunaleConiuge) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunaleConiuge))
                    {
                        // Several slips for the same employee accumulate into a single entry,
                        // keyed by Matricola.
                        var monthcol = myCol.FirstOrDefault(x => x.Matricola == item.Matricola);
                        if (monthcol == null)
                        {
                            monthcol = new ecp.StoricoAssistenza() { Matricola = item.Matricola };
                            myCol.Add(monthcol);
                        }

                        monthcol.AFCreditoIrpefComunale += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFCreditoIrpefComunale);
                        monthcol.AFIrpefComunale += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFIrpefComunale);

                        monthcol.AFCreditoIrpefComunaleConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFCreditoIrpefComunaleConiuge);
                        monthcol.AFIrpefComunaleConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFIrpefComunaleConiuge);

                        // The code is taken again on every qualifying slip, so the last slip
                        // processed in Id order decides the value.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunale) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComune = item.DatiAssistenza.CodAddizComunaleDaRimborsare.ToString();
                            monthcol.CodiceRegione = PrendiCodiceRegione(monthcol.CodiceComune);
                        }

                        // When a slip has both a refund and a withholding, this assignment
                        // overwrites the refund code, so the withholding code wins.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunale) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComune = item.DatiAssistenza.CodAddizComunaleDaTrattenere.ToString();
                            monthcol.CodiceRegione = PrendiCodiceRegione(monthcol.CodiceComune);
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunaleConiuge) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComuneConiuge = item.DatiAssistenza.CodAddizComunaleDaRimborsareConiuge.ToString();
                            monthcol.CodiceRegioneConiuge = PrendiCodiceRegione(monthcol.CodiceComuneConiuge);
                        }

                        // The spouse codes follow the same precedence: the withholding code
                        // replaces the refund code.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunaleConiuge) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComuneConiuge = item.DatiAssistenza.CodAddizComunaleDaTrattenereConiuge.ToString();
                            monthcol.CodiceRegioneConiuge = PrendiCodiceRegione(monthcol.CodiceComuneConiuge);
                        }
                    }
                }
            }

            return myCol;
        }
    }
}
