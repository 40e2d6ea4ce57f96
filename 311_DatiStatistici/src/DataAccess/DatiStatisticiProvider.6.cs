using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {

        #region DatiBiennali28
        /// <summary>
        /// Builds one row per (contract code, mapped category, level) from every employment
        /// relationship of the company that overlaps the current year, plus separate disabled rows
        /// keyed by contract and level only; the order of rows follows first occurrence.
        /// </summary>
        internal ObservableCollection<DatiStatistici.Model.DatiBiennali28> CaricaDatiBiennaliRetribuzione(VVModel.DatiStatisticiVVM model)
        {
            DateTime datainizioanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
            DateTime datafineanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 12, 31);
            DatiStatistici.Model.DatiStatistici datistatistiguida = model.DatiStatisticiCorrente;
            ObservableCollection<DatiStatistici.Model.DatiBiennali28> ret = new ObservableCollection<DatiStatistici.Model.DatiBiennali28>();
            using (LibreriaDBContext dd = new LibreriaDBContext())
            {
                // A 500-second command timeout allows for the nested query that loads every
                // relationship, variation, payslip and line of the company in one pass.
                dd.Database.SetCommandTimeout(500);
                var lstRapporti =
                                from rapporto in dd.rapportilavoro
                                join anagrafica in dd.anagrafica on rapporto.IdAnagrafica equals anagrafica.Id
                                where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id
                                && rapporto.DataAssunzione <= datafineanno
                                && (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizioanno)
                                select new
                                {
                                    Sesso = anagrafica.Sesso,
                                    RagionprineVane = anagrafica.RagionprineVane,
                                    swInabile = anagrafica.swInabile,
                                    Attivita = from attivita in rapporto.rapportilavorovarianti
                                               select new
                                               {
                                                   attivita.Decorrenza,
                                                   Livello = attivita.livelli.Codice,
                                                   Qualifica = attivita.qualifiche.QualificaAssicurativa,
                                                   Contratto = attivita.contratti.CodiceCNEL,
                                                   Cedolini = from cedolini in attivita.cedolini
                                                              where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente
                                                              select new
                                                              {
                                                                  Cedolino = cedolini,
                                                                  Piede = cedolini.cedolinipiede,
                                                                  Corpi = from corpi in cedolini.cedolinicorpo
                                                                          select new
                                                                          {
                                                                              Corpo = corpi,
                                                                              Voce = corpi.vocipaga
                                                                          }
                                                              }
                                               }
                                };
                foreach (var dpsitobject in lstRapporti)
                {
                    // The group is chosen by the latest variation starting on or before 31
                    // December, so a worker who changed level during the year is counted wholly
                    // under the last level. Relationships with no such variation are skipped
                    // entirely.
                    var ultimaattivita = dpsitobject.Attivita.Where(x => x.Decorrenza <= datafineanno).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                    if (ultimaattivita != null)
                    {
                        string qualifica = string.Empty;
                        // Qualifica codes not listed leave the category empty, and the next check
                        // then drops the worker from every row, disabled rows included.
                        switch (ultimaattivita.Qualifica)
                        {
                            case "3":
                            case "9":
                                qualifica = "D";
                                break;
                            case "5":
                                qualifica = "A";
                                break;
                            case "1":
                            case "O":
                                qualifica = "O";
                                break;
                            case "2":
                            case "Y":
                                qualifica = "I";
                                break;
                            case "Q":
                                qualifica = "Q";
                                break;
                        }
                        // A null level also excludes the worker, because the level is part of the
                        // row key.
                        if (!string.IsNullOrEmpty(qualifica) && ultimaattivita.Livello != null)
                        {
                            Model.DatiBiennali28 rigadatibiennali = ret.FirstOrDefault(x => x.CCNL == ultimaattivita.Contratto && x.Qualifica == qualifica && x.Livello == ultimaattivita.Livello);
                            if (rigadatibiennali == null)
                            {
                                rigadatibiennali = new Model.DatiBiennali28();
                                rigadatibiennali.CCNL = ultimaattivita.Contratto;
                                 // The contract description is looked up only once, when the row
                                 // is created, and is then reused by later workers of the same
                                 // group.
                                 rigadatibiennali.Contratto = LeggiContratto(rigadatibiennali.CCNL);
                                rigadatibiennali.Qualifica = qualifica;
                                rigadatibiennali.Livello = ultimaattivita.Livello;
                                ret.Add(rigadatibiennali);
                            }
                            #region retribuzione ordinaria
                            // Pay is summed over all variations, not only the chosen one, so
                            // earlier-level payslips of the year still land in the final group's
                            // totals.
                            foreach (var attivita in dpsitobject.Attivita)
                            {
                                foreach (var cedolino in attivita.Cedolini)
                                {
                                    // First() throws if a payslip has no footer row; a payslip
                                    // with several footers contributes only the first one.
                                    rigadatibiennali.MonteAnnuoMF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                    // Only an exact "F" counts toward the women's totals; any
                                    // other value, including null, adds to the all-staff totals
                                    // only.
                                    if (dpsitobject.Sesso == "F") rigadatibiennali.MonteAnnuoF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                    foreach (var cedolinicorpo in cedolino.Corpi.Where(x => x.Voce != null))
                                    {
                                        if (!string.IsNullOrEmpty(cedolinicorpo.Voce.TipoRetribuzioniAccessorie))
                                        {
                                            // A line counts as extra pay when bridator pay item has any
                                            // non-empty TipoRetribuzioniAccessorie; lines with no
                                            // pay item were already dropped by the filter above.
                                            rigadatibiennali.AccessorieMF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                            if (dpsitobject.Sesso == "F") rigadatibiennali.AccessorieF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                        }
                                    }
                                }
                            }
                            #endregion
                            // A disabled worker is added twice: once in the ordinary category row
                            // above and again in a disabled row, so the disabled rows are a subset
                            // of, not a split from, the ordinary totals.
                            if (dpsitobject.swInabile == true)
                            {
                                // Disabled rows are matched without Qualifica and never set it, so
                                // all categories of one contract and level share a single disabled
                                // row.
                                rigadatibiennali = ret.FirstOrDefault(x => x.CCNL == ultimaattivita.Contratto && x.Livello == ultimaattivita.Livello && x.Disabile == 1);
                                if (rigadatibiennali == null)
                                {
                                    rigadatibiennali = new Model.DatiBiennali28();
                                    rigadatibiennali.CCNL = ultimaattivita.Contratto;
                                    rigadatibiennali.Contratto = LeggiContratto(rigadatibiennali.CCNL);
                                    rigadatibiennali.Disabile = 1;
                                    rigadatibiennali.Livello = ultimaattivita.Livello;
                                    ret.Add(rigadatibiennali);
                                }
                                #region retribuzione ordinaria disabili
                                foreach (var attivita in dpsitobject.Attivita)
                                {
                                    foreach (var cedolino in attivita.Cedolini)
                                    {
                                        rigadatibiennali.MonteAnnuoMF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                        if (dpsitobject.Sesso == "F") rigadatibiennali.MonteAnnuoF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                        foreach (var cedolinicorpo in cedolino.Corpi.Where(x => x.Voce != null))
                                        {
                                            if (!string.IsNullOrEmpty(cedolinicorpo.Voce.TipoRetribuzioniAccessorie))
                                            {
                                                rigadatibiennali.AccessorieMF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                                if (dpsitobject.Sesso == "F") rigadatibiennali.AccessorieF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                            }
                                        }
                                    }
                                }
                                #endregion
                            }
                        }
                    }
                }
            }
            return ret;
        }
        #endregion
    }
}
