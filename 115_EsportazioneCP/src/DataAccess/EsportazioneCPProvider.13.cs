using Controlli;
using EsportazioneCP.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
        internal ObservableCollection<DatiTFR> CaricaDatiTFR(int idazienda, int anno, int mese)
        {
            int tl = 12;
            // The months are encoded as yyyymm. With anno 2023 and mese 4 the range runs from
            // 202301 to 202303, so only payslips before the chosen month count. When mese is 1 the
            // upper bound falls below the lower one and no payslip is selected.
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + mese - 1;
            ObservableCollection<DatiTFR> datitfr = new ObservableCollection<DatiTFR>();

            using (var context = new LibreriaDBContext())
            {
                // Employments count if they are still active or ended in the chosen year or later,
                // and only if they have a yearly balance for that year.
                var rapporti1 = from Trapp in context.rapportilavoro
                                where Trapp.IdAzienda == idazienda
                                where Trapp.DataLicenziamento == null ||
                                Trapp.DataLicenziamento.Value.Year >= anno
                                where Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null
                                select Trapp;

                var retVal1 = rapporti1.Select(Trapp => new
                {
                    rapporto = Trapp,
                    datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                });
                var items = retVal1.ToList();

                // These filters repeat the employment filters above, so only payslips belonging to
                // the loaded employments are read.
                var cedolini1 = from Tced in context.cedolini
                                where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                where Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Year >= anno
                                where Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null
                                where Tced.cedolinitipi.MeseCompetenza >= mesedal
                                where Tced.cedolinitipi.MeseCompetenza <= meseal
                                select Tced;

                var retVal2 = cedolini1.Select(Tced => new
                {
                    idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                    cedolino = Tced,
                    piede = Tced.cedolinipiede.First(),
                    tfr = Tced.cedolinitfr.FirstOrDefault()
                });

                var items2 = retVal2.ToList();


                foreach (var item in items)
                {
                    // One DatiTFR per employee number. A second employment with the same number is
                    // merged into the existing entry, adding bridator payslip totals, while the scalar
                    // fields take the later employment's values.
                    DatiTFR dtfr = datitfr.FirstOrDefault(pp => pp.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dtfr == null)
                    {
                        dtfr = new DatiTFR();
                        dtfr.Matricola = item.rapporto.ProgressivoAssunzione;
                        datitfr.Add(dtfr);
                    }
                    if (item.rapporto.TipoSceltaTfr != null)
                        dtfr.TipoScelta = item.rapporto.TipoSceltaTfr;
                    if (item.rapporto.DataSceltaTfr != null)
                        dtfr.DataRicezione = item.rapporto.DataSceltaTfr.Value.ToString("ddMMyyyy");
                    if (item.rapporto.DataIscrizionePrevidenzaObbligatoria != null)
                        dtfr.DataIscrizionePrevObbl = item.rapporto.DataIscrizionePrevidenzaObbligatoria.Value.Year < 1993 ? "A93" : "P93";
                    dtfr.TipoIscrizioneFondo = item.rapporto.TipoIscrizioneFondo;

                    decimal fa2000 = FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoAzienda2000) + FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2000);
                    dtfr.AccantonamentoComplessivoAl2000 = fa2000;
                    dtfr.AccantonamentoFondiAl2000 = FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2000);
                    if (!FunzioniNumeriche.IsNullOrZero(item.rapporto.MesiAnzianita2000TempoPieno))
                        dtfr.MesiAnzianitaAl2000 = (decimal)(item.rapporto.MesiAnzianita2000TempoPieno / tl) + (decimal)(item.rapporto.MesiAnzianita2000TempoPieno % tl) / 100;
                    if (!FunzioniNumeriche.IsNullOrZero(item.rapporto.MesiAnzianita2000TempoParziale))
                    {
                        dtfr.MesiAnzianitaAl2000 += (int)item.rapporto.MesiAnzianita2000TempoParziale.Value / tl + (item.rapporto.MesiAnzianita2000TempoParziale.Value % tl / 100);
                        dtfr.MesiAnzianitaPTAl2000 = (decimal)((int)item.rapporto.MesiAnzianita2000TempoParziale.Value / tl) + (item.rapporto.MesiAnzianita2000TempoParziale.Value % tl / 100);
                    }
                    dtfr.MesiAbbattimento = FunzioniNumeriche.ToInt(item.rapporto.MesiAnzianita2000TempoPieno) + (int)FunzioniNumeriche.ToDecimal(item.rapporto.MesiAnzianita2000TempoParzialeUtili);
                    dtfr.MesiAbbattimentoPT = (int)FunzioniNumeriche.ToDecimal(item.rapporto.MesiAnzianita2000TempoParzialeUtili);
                    dtfr.Anzianita = dtfr.MesiAnzianitaAl2000;
                    // Turns the years.months value back into a month count: 3.05 gives 3 * 12 +
                    // 0.05 * 100 = 41 months.
                    dtfr.AnzianitaMesi = (int)dtfr.MesiAnzianitaAl2000 * tl + (dtfr.MesiAnzianitaAl2000 - (int)dtfr.MesiAnzianitaAl2000) * 100;


                    // Always set, since the query keeps only employments that have a yearly row,
                    // but the check is kept as a guard.
                    if (item.datiannuali != null)
                    {
                        dtfr.AnticipiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AnticipiTfr);
                        dtfr.ImpostaAnticipiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.RitenuteAnticipiTfr);
                        dtfr.AccontiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AccontiTfr);
                        dtfr.ImpostaAccontiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.RitenuteAccontiTfr);
                        dtfr.AccantonamentoTesoreriaAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoTesoreria);
                        decimal ad2000 = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoAzienda) + FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi);
                        // The assignment also stores the sum in AnticipiAP, so from here on
                        // AnticipiAP holds advances plus account payments, not the advances alone.
                        decimal dp2000 = ad2000 + (dtfr.AnticipiAP += dtfr.AccontiAP);
                        // The post-2000 accrual is what remains of the year's balance after
                        // removing the amount accrued up to 2000 and the net revaluations.
                        dtfr.AccantonamentoComplessivoDal2001 = (dp2000 - (dtfr.AccantonamentoComplessivoAl2000 + FunzioniNumeriche.ToDecimal(item.datiannuali.RivalutazioniNetteAssoggettate)));
                        dtfr.RivalutazioneDal2001 = FunzioniNumeriche.ToDecimal(item.datiannuali.RivalutazioniNetteAssoggettate);
                        dtfr.FondiDal2001 = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi) - dtfr.AccantonamentoFondiAl2000;
                        // The 2007 figure subtracts the 2006 fund amount from the post-2001 fund
                        // amount, so it depends on FondiDal2001 being set on the line above.
                        dtfr.FondiDal2007 = dtfr.FondiDal2001 - FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2006);
                        if (!FunzioniNumeriche.IsNullOrZero(item.datiannuali.MesiAnzianita2001TempoPieno))
                            dtfr.Anzianita += (decimal)(item.datiannuali.MesiAnzianita2001TempoPieno / tl) + (decimal)(item.datiannuali.MesiAnzianita2001TempoPieno % tl) / 100;
                        if (!FunzioniNumeriche.IsNullOrZero(item.datiannuali.MesiAnzianita2001TempoParziale))
                            dtfr.Anzianita += (decimal)((int)item.datiannuali.MesiAnzianita2001TempoParziale.Value / tl) + (item.datiannuali.MesiAnzianita2001TempoParziale.Value % tl / 100);
                        dtfr.AnzianitaMesi += FunzioniNumeriche.ToInt(item.datiannuali.MesiAnzianita2001TempoPieno);
                        dtfr.AnzianitaMesi += FunzioniNumeriche.ToInt((int)FunzioniNumeriche.ToDecimal(item.datiannuali.MesiAnzianita2001TempoParziale));
                    }

                    // Payslips are matched to the employment by bridator id, through the variant's
                    // IdRapportoLavoro.
                    foreach (var c in items2.Where(pp => pp.idrapporto == item.rapporto.IdRapporto))
                    {
                        // Each accrual counts net of bridator pension contribution, for both the
                        // company part and the fund part.
                        dtfr.AccantonamentoComplessivoAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrAzienda);
                        dtfr.AccantonamentoComplessivoAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrFondo);
                        dtfr.FondiAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrFondo);
                        dtfr.AnticipiAC += FunzioniNumeriche.ToDecimal(c.piede.AnticipiTfr);
                        dtfr.ImpostaAnticipiAC += FunzioniNumeriche.ToDecimal(c.piede.RitenuteAnticipiTfr);
                        dtfr.AccontiAC += FunzioniNumeriche.ToDecimal(c.piede.AccontiTfr);
                        dtfr.ImpostaAccontiAC += FunzioniNumeriche.ToDecimal(c.piede.RitenuteAccontiTfr);
                        // Each payslip adds bridator month coefficient in hundredths, matching the
                        // years.months encoding of Anzianita. A coefficient of 100 adds 0.01 here
                        // and 100 to AnzianitaMesi below.
                        dtfr.Anzianita += FunzioniNumeriche.ToDecimal(c.cedolino.CoefficienteMeseAnzianita) / 100;
                        dtfr.AnzianitaMesi += (int)FunzioniNumeriche.ToDecimal(c.cedolino.CoefficienteMeseAnzianita);
                    }
                }
            }



            return datitfr;
        }
    }
}
