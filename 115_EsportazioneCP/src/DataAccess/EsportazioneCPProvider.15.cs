using System;
using System.Linq;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        internal System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR> CaricaLiquidatoTFR(int idazienda, int anno, int mese)
        {
            // Months are encoded as yyyymm; with mese = 5 and anno = 2024 the range is
            // 202401..202404, i.e. up to the previous month. With mese = 1 the upper bound is
            // 202400, so no slip matches and every employee comes back with empty values.
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + (mese - 1);

            System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR> lista = new System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR>();

            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Keeps employments still open, ended in or after the requested year, or carrying
                // a yearly record for it; the yearly record is fetched alongside so the payout can
                // be netted against it.
                var rapporti = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && (Trapp.DataLicenziamento == null || ((DateTime)Trapp.DataLicenziamento).Year >= anno || Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)).Select(Trapp => new { rapporto = Trapp, datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) }).ToList();
                // Slips are loaded once for the whole company and filtered per employment in
                // memory; First() on the footer assumes every slip has one.
                var cedolini = db.cedolini.Where(Tced => Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null || ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno || Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) && Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal).Select(Tced => new { idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro, cedolino = Tced, mese = Tced.cedolinitipi.MeseCompetenza % 100 , piede = Tced.cedolinipiede.First(), tfr = Tced.cedolinitfr.FirstOrDefault() }).ToList();
                foreach (var item in rapporti)
                {
                    // Several employments can share the same hiring number; they merge into one
                    // entry, and a later employment's payout overwrites the earlier one's.
                    var dipendente = lista.FirstOrDefault(dd => dd.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dipendente == null)
                    {
                        dipendente = new EsportazioneCP.Model.LiquidatoTFR();
                        dipendente.Matricola = item.rapporto.ProgressivoAssunzione;
                        lista.Add(dipendente);
                    }

                    // Running total of what went to the fund minus bridator contribution, on slips up
                    // to and including the payout slip, because the loop walks the slips in query
                    // order.
                    decimal accantonato = 0;
                    foreach (var ced in cedolini.Where(xx => xx.idrapporto == item.rapporto.IdRapporto))
                    {
                        // Only the last month with an advance is kept.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.piede.AnticipiTfr)) dipendente.MeseAnticipi = ced.mese;
                        accantonato += Libreria.FunzioniNumeriche.ToDecimal(ced.piede.AccantonamentoTfrFondo);
                        accantonato -= Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ContributoIvsTfrFondo);
                        if (ced.tfr != null && !Libreria.FunzioniNumeriche.IsNullOrZero(ced.tfr.TfrErogato))
                        {
                            dipendente.MeseLiquidazione = ced.mese;
                            dipendente.TFRLiquidato2000 = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Accantonamento2000);
                            dipendente.Abbattimento = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Abbattimento);
                            dipendente.TFRLiquidato2001 = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Maturato2001);
                            if (item.datiannuali != null)
                            {
                                // The 2001 portion is reduced by what was already paid to funds or
                                // advanced in the year, plus what the slips so far set aside,
                                // leaving only what was paid directly.
                                dipendente.TFRLiquidato2001 -= Libreria.FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi);
                                dipendente.TFRLiquidato2001 -= Libreria.FunzioniNumeriche.ToDecimal(item.datiannuali.AnticipiTfr);
                            }
                            dipendente.TFRLiquidato2001 -= accantonato;
                            dipendente.Riduzione = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Detrazione) + Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.DetrazioneStagionali);
                            dipendente.RivalutazioneNetta = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.RivalutazioneTotaleNetta);
                            dipendente.RecuperoTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.QuotaRecuperataTesoreria);
                            dipendente.Rivalutazione = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.RivalutazioneAnnoLorda);
                            dipendente.ImpostaSostitutiva = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.ImpostaSostitutiva);
                            dipendente.RivalutazioneTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.RivalutazioneTesoreria);
                            // The treasury revaluation is reported gross: bridator substitute tax is
                            // added back here and also exported on bridator own.
                            dipendente.RivalutazioneTesoreria += Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ImpostaSostitutivaTesoreria);
                            dipendente.ImpostaSostitutivaTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ImpostaSostitutivaTesoreria);
                        }
                    }
                }
            }

            return lista;
        }



        internal System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei> CaricaRatei(int idazienda, int anno, int mese)
        {
            // Shares are in hundredths of a month, so 100 is a full month.
            int numeromensilita = 100;

            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + (mese - 1);

            System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei> lista = new System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei>();

            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var rapporti = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && (Trapp.DataLicenziamento == null || ((DateTime)Trapp.DataLicenziamento).Year >= anno || Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)).Select(Trapp => new { rapporto = Trapp }).ToList();
                var cedolini = db.cedolini.Where(Tced => Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null || ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno || Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) && Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal).Select(Tced => new { idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro, cedolino = Tced, mese = Tced.cedolinitipi.MeseCompetenza % 100, mesi = Tced.rapportilavorovarianti.contratti.NumeroMensilita }).ToList();
                foreach (var item in rapporti)
                {
                    var dipendente = lista.FirstOrDefault(dd => dd.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dipendente == null)
                    {
                        dipendente = new EsportazioneCP.Model.Ratei();
                        dipendente.Matricola = item.rapporto.ProgressivoAssunzione;
                        lista.Add(dipendente);
                    }

                    foreach (var ced in cedolini.Where(xx => xx.idrapporto == item.rapporto.IdRapporto))
                    {
                        var quantita = 100;
                        // Month 1 goes in slot 0 of the twelve-month arrays.
                        var meseindex = ced.mese - 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficienteMensilita))
                        {
                            if (ced.mesi != null)
                            {
                                // Example: a coefficient of 0.5 gives 50, half a month's share.
                                quantita = (int)(((decimal)numeromensilita * ced.cedolino.CoefficienteMensilita) ?? 0);
                                // A contract with more than 12 monthly payments accrues the extra
                                // month, above 13 also the fourteenth; each month is capped at 100
                                // because several slips can fall in the same month.
                                if ((int?)ced.mesi > 12) { dipendente.Tredicesime[meseindex] += quantita; if (dipendente.Tredicesime[meseindex] > 100) dipendente.Tredicesime[meseindex] = 100; }
                                if ((int?)ced.mesi > 13) { dipendente.Quattordicesime[meseindex] += quantita; if (dipendente.Quattordicesime[meseindex] > 100) dipendente.Quattordicesime[meseindex] = 100; }
                            }
                        }
                        // Holidays accrue a full month whenever the coefficient is non-zero,
                        // whatever bridator value.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficienteFerie))
                        { 
                            quantita = 100;
                            dipendente.Ferie[meseindex] += quantita;
                            if (dipendente.Ferie[meseindex] > 100) dipendente.Ferie[meseindex] = 100;
                        }
                        // One leave coefficient drives both the ex-holiday and the reduced-hours
                        // shares.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficientePermessi))
                        { 
                            quantita = 100;
                            dipendente.ExFestivita[meseindex] += quantita;
                            if (dipendente.ExFestivita[meseindex] > 100) dipendente.ExFestivita[meseindex] = 100;
                            dipendente.ROL[meseindex] += quantita;
                            if (dipendente.ROL[meseindex] > 100) dipendente.ROL[meseindex] = 100;
                        }
                    }
                }
            }

            return lista;
        }
    }
}
