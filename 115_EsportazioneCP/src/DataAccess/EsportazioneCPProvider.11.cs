using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using EsportazioneCP.Model;
using Libreria;
using Libreria.DataContext;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        /// <summary>
        /// Sums, per employee number, the municipal surcharge advances of employee and spouse from
        /// payslips of idazienda with competence month from June of anno up to the month before
        /// mese; only employees with a nonzero advance appear.
        /// </summary>
        internal ObservableCollection<StoricoAssistenza> CaricaStoricoAssistenzaAccAddCom(int idazienda, int anno, int mese)
        {
            int mesedal = anno * 100 + 6; // dal mese 6 di questo anno
            // Months are encoded as yyyymm: anno 2023, mese 9 gives 202306..202308. With mese 6 or
            // less the upper bound falls below 202306 and the result is empty; mese 1 gives
            // 202300.
            int meseal = anno * 100 + (mese - 1); // fino a precedente rispetto a mese da due
            ObservableCollection<StoricoAssistenza> ItemsPerEspAddComEF = new ObservableCollection<StoricoAssistenza>();
            using (var DNROC = new LibreriaDBContext())
            {
                // FirstOrDefault picks one 730 record for the employee's registry entry in that
                // year; rows without one still pass, with rapportolavoro null.
                var Tpiedefiltrato = DNROC.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                    && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id).
                    Select(Tpiede => new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, rapportolavoro=DNROC.rapportilavoro730.FirstOrDefault(x=>x.IdAnagrafica== (int?)Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica && x.Anno==anno), mese=Tpiede.cedolini.cedolinitipi.MeseCompetenza%100});

                // Amounts are added as stored, so negative corrections lower the totals.
                foreach (var item in Tpiedefiltrato)  // anche valori negativi
                {
                    if (!item.Piede.AFAccontoIrpefComunale.IsNullOrZero() || !item.Piede.AFAccontoIrpefComunaleConiuge.IsNullOrZero())
                    {
                        // Linear search per payslip row; one entry per Matricola, created on first
                        // nonzero row.
                        var SAItem = ItemsPerEspAddComEF.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (SAItem == null) { SAItem = new StoricoAssistenza() { Matricola = item.Matricola }; ItemsPerEspAddComEF.Add(SAItem); }
                        SAItem.AFAccontoIrpefComunale += item.Piede.AFAccontoIrpefComunale.ToDecimal();
						SAItem.AFAccontoIrpefComunaleConiuge += item.Piede.AFAccontoIrpefComunaleConiuge.ToDecimal();

                        // Codes are overwritten by each later row with a nonzero amount, so the
                        // last such row in Id order wins, and they stay empty when no 730 record
                        // exists.
                        if (!item.Piede.AFAccontoIrpefComunale.IsNullOrZero() && item.rapportolavoro != null)
                        {
                            SAItem.CodiceComune = item.rapportolavoro.CodAccontoComunaleDaTrattenere.ToString();
                            // Opens a new files context per call, one per qualifying row.
                            SAItem.CodiceRegione = this.PrendiCodiceRegione(SAItem.CodiceComune);
                        }
                        if (!item.Piede.AFAccontoIrpefComunaleConiuge.IsNullOrZero() && item.rapportolavoro != null)
                        {
                            SAItem.CodiceComuneConiuge = item.rapportolavoro.CodAccontoComunaleDaTrattenereConiuge.ToString();
                            SAItem.CodiceRegioneConiuge = this.PrendiCodiceRegione(SAItem.CodiceComuneConiuge);
                        }
                    }
                }
            }
            return ItemsPerEspAddComEF;
        }

        /// <summary>
        /// Walks comune, province, region by catastal code; returns an empty string when any step
        /// finds no match.
        /// </summary>
        private string PrendiCodiceRegione(string codiceComune)
        {
            string CodiceRegione = string.Empty;

            using(var ProvRegioni = new Libreria.DataContext.LibreriaFilesContext())
            {
                var ufficio = ProvRegioni.comuni.FirstOrDefault(x => x.CodiceCatastale == codiceComune);
                if(ufficio != null)
                {
                    var provincia = ProvRegioni.province.FirstOrDefault(x => x.Id == ufficio.IdProvince);
                    if(provincia != null)
                    {
                        var regione = ProvRegioni.regioni.FirstOrDefault(x => x.Id == provincia.IdRegioni);
                        if(regione != null)
                            CodiceRegione = regione.CodiceErario.ToString();
                    }
                }
            }
            
            return CodiceRegione;
        }
        /// <summary>
        /// Same month range and grouping as the surcharge load, over the eight flat-rate tax
        /// fields.
        /// </summary>
        internal ObservableCollection<StoricoCedolare> CaricaStoricoCedolare(int idazienda, int anno, int mese)
        {
            int mesedal = anno * 100 + 6; // dal mese 6 di questo anno
            int meseal = anno * 100 + (mese - 1); // fino a precedente rispetto a mese da due
            ObservableCollection<StoricoCedolare> ItemsPerEspAddComEF = new ObservableCollection<StoricoCedolare>();
            using (var DNROC = new LibreriaDBContext())
            {
                var Tpiedefiltrato = DNROC.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                    && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id).
                    Select(Tpiede => new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, mese=Tpiede.cedolini.cedolinitipi.MeseCompetenza%100});

                foreach (var item in Tpiedefiltrato)  // anche valori negativi
                {
                    // A row is summed when at least one of the eight fields is nonzero; all eight
                    // are then added, treating null as zero via ToDecimal.
                    if (!(item.Piede.AFCedolareSecca.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto1.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto1Coniuge.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto2.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto2Coniuge.IsNullOrZero() && item.Piede.AFCedolareSeccaConiuge.IsNullOrZero() && item.Piede.AFCreditoCedolareSecca.IsNullOrZero() && item.Piede.AFCreditoCedolareSeccaConiuge.IsNullOrZero()))
                    {
                        var SAItem = ItemsPerEspAddComEF.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (SAItem == null) { SAItem = new StoricoCedolare() { Matricola = item.Matricola }; ItemsPerEspAddComEF.Add(SAItem); }
                        
                        SAItem.AFCedolareSecca += item.Piede.AFCedolareSecca.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto1 += item.Piede.AFCedolareSeccaAcconto1.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto1Coniuge += item.Piede.AFCedolareSeccaAcconto1Coniuge.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto2 += item.Piede.AFCedolareSeccaAcconto2.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto2Coniuge += item.Piede.AFCedolareSeccaAcconto2Coniuge.ToDecimal();
                        SAItem.AFCedolareSeccaConiuge += item.Piede.AFCedolareSeccaConiuge.ToDecimal();
                        SAItem.AFCreditoCedolareSecca += item.Piede.AFCreditoCedolareSecca.ToDecimal();
                        SAItem.AFCreditoCedolareSeccaConiuge += item.Piede.AFCreditoCedolareSeccaConiuge.ToDecimal();
                    }
                }
            }
            return ItemsPerEspAddComEF;
        }

    }
}
