/*
 * Computes year-end values for severance pay (TFR) and its substitute tax, and carries leftover
 * tax credits into the next year. Each method opens its own database context where needed and
 * shares no fields with the others. CheckTfrErogato reads payslip TFR rows, and
 * CalcoloRivalutazione derives the revaluation from the company accrual and any advances.
 * CalcoloAccontoImpostaSostitutiva splits the substitute tax into advance and balance on the
 * yearly record, and Aggiungiimpostasostitutivatesoreria totals amounts per entity.
 * Aggiornatributo moves the unused credit of a tax code into the next year's opening row.
 */
using Controlli;
using Controlli.AggiornaStrutture;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Query.SqlExpressions;
using System;
using System.ComponentModel.Design;
using ChiusureAnnuali.Model;
using LibreriaPaghe;
using System.Linq.Expressions;
using System.Collections.Generic;
using GestioneAnagrafica;
using System.Linq;

namespace ChiusureAnnuali.DataAccess
{
public partial class ChiusureAnnualiProvider
{
    /// <summary>
    /// Returns true as soon as any TFR payslip row of the relationship in the year has a non-null,
    /// non-zero TfrErogato. The year is taken as MeseCompetenza / 100, so 202312 gives 2023.
    /// </summary>
    private bool CheckTfrErogato(int idrapporto,int annocorrente)
    {

        bool flagtfr = false;
        List<cedolinitfr> listacedolinitfr;
        using (LibreriaDBContext context = new LibreriaDBContext())
        {
            listacedolinitfr = context.cedolinitfr.Where(Tced => Tced.cedolini.rapportilavorovarianti.IdRapportoLavoro == idrapporto && Tced.cedolini.cedolinitipi.MeseCompetenza / 100 == annocorrente).ToList();

            cedolinitfr flagerogato = listacedolinitfr.FirstOrDefault(x => !x.TfrErogato.IsNullOrZero());
            if (flagerogato != null) flagtfr = true;
        }

        return flagtfr;
    }
    /// <summary>
    /// With no advances the result is the accrual times (coefficient − 1), rounded to cents: 1000 ×
    /// (1.02 − 1) = 20.00.
    /// </summary>
    private decimal CalcoloRivalutazione(decimal accantonamentoAzienda, DatiVariabili dativigenti, List<Anticipazioni> listaanticipazioni, int icoefficiente)
    {
        decimal tfrazdalessuna = Math.Round(accantonamentoAzienda * (dativigenti.CoefficientiRivalutazione[icoefficiente] - 1), 2);
        decimal anticipazioni = listaanticipazioni.Sum(x => x.Importo);
        if (anticipazioni != 0)
        {
            // With any advance, the estimate is rebuilt month by month: each advance is revalued
            // with bridator own month's coefficient.
            tfrazdalessuna = 0;
            decimal residuo = accantonamentoAzienda;
            for (int mese = 1; mese < 12; mese++)
            {
                decimal antimese = FunzioniNumeriche.ToDecimal(listaanticipazioni.Where(x => x.Mese == mese).Sum(z => z.Importo));
                // Capping each month's advance at the remaining accrual keeps the revalued total
                // from exceeding the accrual.
                if (antimese > residuo) antimese = residuo;
                if (antimese != 0)
                {
                    decimal coeff = dativigenti.CoefficientiRivalutazione[mese];
                    // A coefficient of 1 or less is replaced by 0.25 × month + 1, so month 4 gives
                    // 2.00.
                    if (coeff <= 1) coeff = 0.25M * mese + 1;
                    tfrazdalessuna += Math.Round(antimese * (coeff - 1), 2);
                    residuo -= antimese;
                }
            }
            // The part not used by advances is revalued with the coefficient at icoefficiente.
            if (residuo > 0) tfrazdalessuna += Math.Round(residuo * (dativigenti.CoefficientiRivalutazione[icoefficiente] - 1), 2);
        }
        return tfrazdalessuna;
    }



    private void CalcoloAccontoImpostaSostitutiva(rapportilavorodatiannuali rlda)
    {
        // Uses the December coefficient of the year before the record's year.
        DatiVariabili dativigenti = new DatiVariabili(rlda.Anno - 1, 12);
        decimal coefficiente = dativigenti.CoefficientiRivalutazione[12];
        if (rlda.Anno == 2023) coefficiente = 1.03M;

        // With an accrual of 10000 and coefficient 1.03, the revaluation is 300.00, the 17 percent
        // tax is 51.00, and the 90 percent advance is 45.90.
        decimal tfrrivalutato = (rlda.AccantonamentoAzienda.Value * coefficiente - rlda.AccantonamentoAzienda.Value).Arrotonda(2);
        decimal imposta = 17;
        decimal totaleimposta = Math.Round(tfrrivalutato * imposta / 100, 2);
        decimal acconto = Math.Round(totaleimposta * 90 / 100, 2);
        // The advance may not exceed the current balance, and it is then subtracted from that
        // balance through SottraiValore.
        if (acconto > rlda.ImpostaSostitutivaSaldo.ToDecimal())
        {
            acconto = rlda.ImpostaSostitutivaSaldo.ToDecimal();
        }
        rlda.ImpostaSostitutivaAcconto = acconto;
        rlda.ImpostaSostitutivaSaldo = rlda.ImpostaSostitutivaSaldo.SottraiValore(rlda.ImpostaSostitutivaAcconto);

    }

    /// <summary>
    /// Keeps a running total per entity key and creates the entry on first use. valore.Value throws
    /// when valore is null.
    /// </summary>
    private void Aggiungiimpostasostitutivatesoreria(Dictionary<int, decimal> listaimpostasostitutivatesoreria, int idaziendeenti, decimal? valore)
    {
        if (!listaimpostasostitutivatesoreria.ContainsKey(idaziendeenti))
        {
            listaimpostasostitutivatesoreria.Add(idaziendeenti, valore.Value);
        }
        else
        {
            listaimpostasostitutivatesoreria[idaziendeenti] += valore.Value;
        }

    }

    /// <summary>
    /// Sums the unused remainder of the year's tributi rows of type E whose TipoImporto is not D. A
    /// positive sum is written as next year's month-0 opening credit; otherwise any existing
    /// opening row is deleted.
    /// </summary>
    private void Aggiornatributo(string resoconto, int idazienda, int annocorrente, string codicetributo)
    {
        decimal importotrattenuta = 0;

        using (var Clssel = new Libreria.DataContext.LibreriaDBContext())
        {
            var listatributi = Clssel.tributi.Where(x => x.IdAzienda == idazienda).
            Select(x => new { x.Anno, x.Tipo, x.TipoImporto, x.Codice, x.Importo, x.tributiutilizzo });

            // For code 1012, rows with code 1250 are counted as well.
            if (codicetributo == "1012") listatributi = listatributi.Where(x => x.Anno == annocorrente && x.Tipo == "E" && x.TipoImporto != "D" && (x.Codice == codicetributo || x.Codice == "1250"));
            else listatributi = listatributi.Where(x => x.Anno == annocorrente && x.Tipo == "E" && x.TipoImporto != "D" && x.Codice == codicetributo);

            foreach (var tributo in listatributi)
            {
                decimal residuo = tributo.Importo;
                // The remainder is Importo minus the sum of its utilizzi, so 500 − 320 gives 180.
                if (tributo.tributiutilizzo.Count() != 0) residuo -= tributo.tributiutilizzo.Select(s => s.Importo).Sum();
                importotrattenuta += residuo;
            }

            // The opening row is looked up by codicetributo only, so 1250 credits end up in the
            // 1012 row.
            tributi tributoiniziale = Clssel.tributi.Where(x => x.IdAzienda == idazienda && x.Anno == annocorrente + 1 && x.Mese == 0 && x.Codice == codicetributo).FirstOrDefault();

            if (importotrattenuta > 0)
            {
                if (tributoiniziale == null)
                {
                    tributoiniziale = new tributi() { IdAzienda = (short)idazienda, Anno = annocorrente + 1, Mese = 0, Codice = codicetributo, PeriodoDa = annocorrente.ToString(), Tipo = "E", TipoImporto = "CI", Provenienza = "A" };
                    Clssel.Add(tributoiniziale);
                }
                tributoiniziale.Importo = importotrattenuta;
                GestioneDB.Salvadati(Clssel);
                resoconto += "   Aggiornamento credito iniziale " + (annocorrente + 1).ToString() + " tributo " + codicetributo + Environment.NewLine;
            }
            else
            {
                if (tributoiniziale != null)
                {
                    Clssel.Remove(tributoiniziale);
                    GestioneDB.Salvadati(Clssel);
                }
            }
        }
    }
}

}
