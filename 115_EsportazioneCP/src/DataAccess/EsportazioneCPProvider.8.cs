using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using Libreria.Model;


namespace EsportazioneCP.DataAccess
{
    /// <summary>
    /// Sums the tax-assistance amounts from payslip footers for each employee (Matricola). The two
    /// methods share the period and grouping rules but cover different footer fields.
    /// </summary>
    public class EsportazioneCPProvider
    {
        /// <summary>Restituisce l'irpef e detrazioni dell'anno/mese selezionato</summary>
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaIrpef(int idazienda, int anno, int mese)
        {
            // MeseCompetenza is compared as a yyyymm integer. For anno 2023 and mese 10 the range
            // is 202306 to 202309, June through September.
            int mesedal = (anno * 100) + 6;
            // The upper bound is the month before mese and is inclusive. When mese is 6 or lower,
            // meseal falls below mesedal and the result is empty.
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<Model.StoricoAssistenza> result = new ObservableCollection<Model.StoricoAssistenza>();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                // Filters on the company of the employment relationship and on the accrual month
                // of the payslip type. Ordering by footer Id fixes the order in which employees
                // first enter the result.
                var tut = from Tpiede in dc.cedolinipiede
                          where
                              Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                          orderby Tpiede.Id
                          select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Tpiede, mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100) };
                // The query runs while the context is still open, so enumeration has to stay
                // inside the using block.
                foreach (var item in tut)
                {
                    // Footers with all of these amounts null or zero are skipped. An employee only
                    // gets a row if at least one of their footers has a non-zero amount.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFCreditoIrpef) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFCreditoIrpefConiuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFInteressi) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpef) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefConiuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto1) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto1Coniuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto2) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto2Coniuge)
                       )
                    {
                        // Rows are matched on Matricola with a linear search, so repeated footers
                        // for the same employee add into a single row.
                        Model.StoricoAssistenza ss = result.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (ss == null)
                        {
                            ss = new Model.StoricoAssistenza { Matricola = item.Matricola };
                            result.Add(ss);
                        }
                        // ToDecimal is applied to every field, including those that are null or
                        // zero, so they add nothing to the total.
                        ss.AFCreditoIrpef += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFCreditoIrpef);
                        ss.AFCreditoIrpefConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFCreditoIrpefConiuge);
                        ss.AFInteressi += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFInteressi);
                        ss.AFIrpef += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpef);
                        ss.AFIrpefConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefConiuge);
                        ss.AFIrpefAcconto1 += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto1);
                        ss.AFIrpefAcconto1Coniuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto1Coniuge);
                        ss.AFIrpefAcconto2 += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto2);
                        ss.AFIrpefAcconto2Coniuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto2Coniuge);
                    }
                }
            }
            return result;
        }
        /// <summary>
        /// Same period and grouping as CaricaStoricoAssistenzaIrpef, but only the separate-taxation
        /// fields are summed. The other fields of each row keep their initial values.
        /// </summary>
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaTS(int idazienda, int anno, int mese)
        {
            int mesedal = (anno * 100) + 6;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<Model.StoricoAssistenza> result = new ObservableCollection<Model.StoricoAssistenza>();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var tut = from Tpiede in dc.cedolinipiede
                          where
                          Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                          orderby Tpiede.Id
                          select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Tpiede, mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100) };
                foreach (var item in tut)
                {
                    // An employee gets a row only if a footer has a non-zero separate-taxation
                    // amount for either the employee or the spouse.
                    if (
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFTassazioneSeparata) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFTassazioneSeparataConiuge)
                        )
                    {
                        Model.StoricoAssistenza ss = result.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (ss == null)
                        {
                            ss = new Model.StoricoAssistenza { Matricola = item.Matricola };
                            result.Add(ss);
                        }
                        ss.AFTassazioneSeparata += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFTassazioneSeparata);
                        ss.AFTassazioneSeparataConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFTassazioneSeparataConiuge);
                    }
                }
            }
            return result;
        }
    }
}
