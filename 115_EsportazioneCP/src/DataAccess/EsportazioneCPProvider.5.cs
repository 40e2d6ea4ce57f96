using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using EsportazioneCP.Model;
using static Libreria.FunzioniNumeriche;
using static Libreria.Costanti;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Libreria;

namespace EsportazioneCP.DataAccess;

/// <summary>
/// Each method opens and disposes bridator own LibreriaDBContext, so no tracked entities outlive a call.
/// </summary>
public class EsportazioneCPProvider
{
    /// <summary>
    /// Carica i dati del biennio 
    /// </summary>
    internal ObservableCollection<DatiBiennio> CaricaDatiBiennio(int idazienda, int anno, int mese)
    {
        // The range runs from January of anno to the month before mese, encoded as yyyyMM, e.g.
        // anno 2024, mese 5 gives 202401..202404.
        int mesedal = anno * 100 + 1;
        int meseal = anno * 100 + (mese - 1);
        ObservableCollection<DatiBiennio> datibiennio = new();
        using (LibreriaDBContext dbLibreria = new())
        {
            // Employment is counted if it overlaps the month at all: hired by the last day and not
            // dismissed before the first.
            DateTime datainiziomese = new DateTime(anno, mese, 1);
            DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);
            var elencodati = (from Trapp in dbLibreria.rapportilavoro
                              where Trapp.IdAzienda == idazienda
                              && Trapp.DataAssunzione <= datafinemese && (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= datainiziomese)
                              select new
                              {
                                  Matricola = Trapp.ProgressivoAssunzione,
                                  DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno),
                              });

            foreach (var item in elencodati)
            {
                // One entry per Matricola: rows with the same ProgressivoAssunzione share and
                // overwrite the same DatiBiennio.
                DatiBiennio datibiennio1 = datibiennio.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (datibiennio1 == null)
                {
                    datibiennio1 = new DatiBiennio() { Matricola = item.Matricola };
                    datibiennio.Add(datibiennio1);
                }
                // Employees with no yearly row for anno still appear, with both taxable amounts
                // left at their defaults.
                if (item.DatiAnnuali != null)
                {
                    datibiennio1.Imponibile2Anni = ToDecimal(item.DatiAnnuali.Imponibile2AnniPrecedenti);
                    datibiennio1.Imponibile1Anni = ToDecimal(item.DatiAnnuali.ImponibileAnnoPrecedente);
                }
            }
        }
        return datibiennio;
    }


    /// <summary>
    /// Carica i dati di detrazioni e addizionali del mese 
    /// </summary>
    internal ObservableCollection<DatiAddizionali> CaricaDatiAddizionali(int idazienda, int anno, int mese)
    {
        int mesedal = anno * 100 + 1;
        int meseal = anno * 100 + (mese - 1);
        ObservableCollection<DatiAddizionali> dati = new();
        using (LibreriaDBContext dbLibreria = new())
        {
            // Payslip footers are summed over the months from January up to the month before mese,
            // so the current month is excluded.
            var elencodati = (from Tpiede in dbLibreria.cedolinipiede
                              where
                              Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                              select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, mese = Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100 });

            foreach (var item in elencodati)
            {
                DatiAddizionali DatiAdd1 = dati.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (DatiAdd1 == null)
                {
                    DatiAdd1 = new DatiAddizionali() { Matricola = item.Matricola };
                    dati.Add(DatiAdd1);
                }
                // Each non-zero withholding counts as one instalment taken, so the Rate counters
                // equal the number of payslips with that amount.
                if (!item.Piede.ImpostaRegionaleAnnoPrecedente.IsNullOrZero())
                {
                    DatiAdd1.AddRegRateTrattenute++;
                    DatiAdd1.AddRegTrattenutaAP += ToDecimal(item.Piede.ImpostaRegionaleAnnoPrecedente);
                }

                if (!item.Piede.ImpostaComunaleAnnoPrecedente.IsNullOrZero())
                {
                    DatiAdd1.AddComRateTrattenute++;
                    DatiAdd1.AddComTrattenutaAP += ToDecimal(item.Piede.ImpostaComunaleAnnoPrecedente);
                }
                if (!item.Piede.ImpostaComunaleAcconto.IsNullOrZero())
                {
                    DatiAdd1.AddAccComRateTrattenute++;
                    DatiAdd1.AddAccComTrattenuta += ToDecimal(item.Piede.ImpostaComunaleAcconto);
                }
                // The amounts due and withheld for the current year are summed without counting
                // instalments.
                if (!item.Piede.ImpostaRegionaleDovuta.IsNullOrZero()) DatiAdd1.AddRegDovutaAC += ToDecimal(item.Piede.ImpostaRegionaleDovuta);
                if (!item.Piede.ImpostaComunaleDovuta.IsNullOrZero()) DatiAdd1.AddComDovutaAC += ToDecimal(item.Piede.ImpostaComunaleDovuta);
                if (!item.Piede.ImpostaRegionale.IsNullOrZero()) DatiAdd1.AddRegTrattenutaAC += ToDecimal(item.Piede.ImpostaRegionale);
                if (!item.Piede.ImpostaComunale.IsNullOrZero()) DatiAdd1.AddComTrattenutaAC += ToDecimal(item.Piede.ImpostaComunale);
            }

            // The second pass adds employees active in the month who had no payslip in the range,
            // and fills the yearly amounts due and their instalment counts.
            DateTime datainiziomese = new DateTime(anno, mese, 1);
            DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);

            var datiAnnuali = (from Trapp in dbLibreria.rapportilavoro
                               where Trapp.IdAzienda == idazienda
                               && Trapp.DataAssunzione <= datafinemese && (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= datainiziomese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno),
                               });

            foreach (var item in datiAnnuali)
            {
                DatiAddizionali DatiAdd1 = dati.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (DatiAdd1 == null)
                {
                    DatiAdd1 = new DatiAddizionali() { Matricola = item.Matricola };
                    dati.Add(DatiAdd1);
                }
                if (item.DatiAnnuali != null)
                {
                    // These are assigned, not summed: if several rows share a Matricola, the last
                    // one read wins.
                    DatiAdd1.AddRegDovutaAP = item.DatiAnnuali.AddizionaleRegionaleAnnoPrecedente.ToDecimal();
                    DatiAdd1.AddRegRateDovute = item.DatiAnnuali.RateAddizionaleRegionaleAnnoPrecedente.ToInt();
                    DatiAdd1.AddComDovutaAP = item.DatiAnnuali.AddizionaleComunaleAnnoPrecedente.ToDecimal();
                    DatiAdd1.AddComRateDovute = item.DatiAnnuali.RateAddizionaleComunaleAnnoPrecedente.ToInt();
                    DatiAdd1.AddAccComDovuta = item.DatiAnnuali.AccontoAddizionaleComunale.ToDecimal();
                    DatiAdd1.AddAccComRateDovute = item.DatiAnnuali.RateAccontoAddizionaleComunale.ToInt();
                }
            }
        }
        return dati;
    }


    /// <summary>
    /// Returns zero when no rate exists for the position and year.
    /// </summary>
    internal decimal PrendiTasso(int idposizione, int anno)
    {
        decimal tasso = new decimal();
        using (LibreriaDBContext dbLibreria = new())
        {
            aziendeinailposizionianno aziendeinailposizionianno = dbLibreria.aziendeinailposizionianno.FirstOrDefault(x => x.IdInailPosizioni == idposizione && x.Anno == anno);
            if (aziendeinailposizionianno != null)
                tasso = aziendeinailposizionianno.Tasso.ToDecimal();
        }
        return tasso;
    }

    /// <summary>
    /// Uses the most recently inserted employment (highest Id) with an accrual type set; if none
    /// exists the ref values are left unchanged. TipoMaturazionePermessi may be null even when
    /// TipoMaturazioneFerie is not.
    /// </summary>
    internal void GetTipiFeriePermessi(int idazienda, ref string tipoferie, ref string tipopermessi)
    {
        using (LibreriaDBContext dbLibreria = new())
        {
            rapportilavoro? rapportilavoro = (dbLibreria.rapportilavoro.OrderByDescending(x => x.Id)).FirstOrDefault(x => (x.IdAzienda == idazienda && x.TipoMaturazioneFerie != null));
            if (rapportilavoro != null)
            {
                tipoferie = rapportilavoro.TipoMaturazioneFerie;
                tipopermessi = rapportilavoro.TipoMaturazionePermessi;
            }
        }
    }


    /// <summary>
    /// Both outputs stay zero when no site of the company has a holiday set.
    /// </summary>
    internal void GetGiornoPatrono(int idazienda, out int giornopatrono, out int mesepatrono)
    {
        giornopatrono = 0;
        mesepatrono = 0;
        using (LibreriaDBContext dbLibreria = new())
        {
            var rapportilavoro = dbLibreria.aziendesedi.FirstOrDefault(x =>
            x.IdAziende == idazienda &&
            x.GiornoPatrono != null &&
            x.GiornoPatrono != 0);
            if (rapportilavoro != null)
            {
                // GiornoPatrono is stored as day*100+month, e.g. 2906 gives day 29, month 6.
                giornopatrono = rapportilavoro.GiornoPatrono.Value / 100;
                mesepatrono = rapportilavoro.GiornoPatrono.Value % 100;
            }
        }
    }

    /// <summary>
    /// Result is the number padded to 9 digits followed by the check code padded to 2, e.g. 12345
    /// and 7 give "00001234507"; empty when the number is null or zero.
    /// </summary>
    internal string LeggiCodiceDittaInail(int idazienda)
    {
        string CodiceDittaInail = string.Empty;
        using (LibreriaDBContext dbLibreria = new LibreriaDBContext())
        {
            // If no company has this Id, azienda is null and the next line throws.
            aziende azienda = dbLibreria.aziende.FirstOrDefault(x => x.Id == idazienda);
            if (!azienda.InailNumero.IsNullOrZero())
            {
                CodiceDittaInail =
                FunzioniStringhe.PadLeft(azienda.InailNumero.ToString(), 9, '0') +
                FunzioniStringhe.PadLeft(azienda.InailControCodice.ToString(), 2, '0');
            }
        }
        return CodiceDittaInail;
    }

    /// <summary>
    /// Slot 0 holds the default IBAN, slots 1..7 up to seven 27-character IBANs in query order;
    /// unused slots stay null.
    /// </summary>
    internal string[] CaricaBanche(int idazienda)
    {
        string[] v = new string[8];
        int i = 1;
        using (LibreriaDBContext db = new())
        {
            // First throws if the company does not exist.
            aziende azienda = db.aziende
                .First(x => x.Id == idazienda);

            var elenco = db.conticorrenti
                .Where(x => x.IdAnagrafica == azienda.IdAnagrafica && x.Iban != null && x.Iban.Length == 27);
            foreach (var item in elenco)
            {
                v[i] = item.Iban;
                i++;
                if (i > 7)
                    break;
            }

            // This runs a second query, so the default account is found even if it was beyond the
            // seven collected; without one, slot 1 is used as default.
            conticorrenti conto = elenco.FirstOrDefault(x => x.swPredefinito == true);
            if (conto != null)
                v[0] = conto.Iban;
            else
                if (!string.IsNullOrEmpty(v[1]))
                v[0] = v[1];
        }
        return v;
    }


}
