/*
 * Computes the payslip counters and the body items of the payslip for the current employee. The
 * state is shared through DipendenteCorrente and CedolinoCorrente. AggiornaContatori resets the
 * month's holiday, leave, thirteenth, fourteenth and absence counters. It then rebuilds them from
 * the linked and manual items and writes the residual balances into the employee's Buffer and the
 * payslip footer. The AggiungiVocecorpoCollegata overloads build a linked item from a pay item and
 * a quantity source, run CalcolaVoce on it (the thirteenth variant does not), and append it to
 * ListaVocicorpoCollegate. CalcolaLordodaNetto finds a gross amount by rerunning CalcoloCedolino
 * until the net reaches a target.
 */
namespace CalcoloCedolini.VVModel
{
  using System;
  using System.Collections.Generic;
  using System.Collections.ObjectModel;
  using System.ComponentModel;
  using System.Linq;

  using Microsoft.EntityFrameworkCore;

  using Libreria;
  using Presenze.VVModel;
  using Presenze.Model;
  using CalcoloCedolini.DataAccess;
  using CalcoloCedolini.Model;

  using LibreriaPaghe.CalcolaMinimi.Model;


  public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
  {
    // calcola i contatori di ferie, permessi , presenze...
    public void AggiornaContatori()
    {
      // Turns a day-based absence total into hours below, counting each day as 8.
      int ggLavorativiDL112008 = 8;
      int cent = 100;
      // oreG is the hours in one working day and is used to convert between hour and day
      // quantities; it stays 1 when weekly hours are zero or the schedule type is none of the
      // three handled, so conversions then leave values unchanged, e.g. 40 weekly hours with type
      // "5" give 8.00.
      decimal oreG = 1;
      if (DipendenteCorrente.OreSettimanaliEffettive != 0)
      {
        // scorciatoie
        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5")
          oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 5, 2);
        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
          oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
        // For schedule "A" the divisor is the number of weekdays with non-zero hours, e.g. 36
        // hours over 4 such days give 9.00; with no such day oreG stays 1.
        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
        {
          int ggLav = 0;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreDomenica)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreLunedi)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMartedi)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi)) ggLav++;
          if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreSabato)) ggLav++;
          if (ggLav != 0)
            oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / ggLav, 2);
        }
      }

      // The month counters are zeroed first because the loop below only adds or subtracts, so
      // repeated calls start from zero instead of accumulating.
      CedolinoCorrente.FerieMese = 0;
      CedolinoCorrente.PermessiMese = 0;
      CedolinoCorrente.TredicesimaMese = 0;
      CedolinoCorrente.QuattordicesimaMese = 0;
      CedolinoCorrente.OreAssenzaMese = 0;

      // ore assenza
      if (provider.DGpaghe.CodPresAssenzeEdili != null && PresenzeVVM.ListaTotali != null)
      {
        // Only the total of the attendance code set in CodPresAssenzeEdili feeds OreAssenzaMese;
        // without that code, the totals list or a matching total the counter stays 0.
        PresenzeTotali pt = PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == provider.DGpaghe.CodPresAssenzeEdili);
        if (pt != null)
        {
          CedolinoCorrente.OreAssenzaMese = pt.Valore;
          Presenzecodici pc = ListaPresenzecodici.FirstOrDefault(x => x.Id == provider.DGpaghe.CodPresAssenzeEdili);
          // A code not entered in hours has its total in days, so it becomes hours and is then
          // scaled by the part-time percentage: 2 days give 16 hours, and at 50% part-time 16 × 50
          // / 100 = 8.
          if (pc != null && !pc.swInputOre)
          {
            CedolinoCorrente.OreAssenzaMese = CedolinoCorrente.OreAssenzaMese * ggLavorativiDL112008;
            if (DipendenteCorrente.PercentualePartTime != 100)
            {
              CedolinoCorrente.OreAssenzaMese = CedolinoCorrente.OreAssenzaMese * DipendenteCorrente.PercentualePartTime;
              CedolinoCorrente.OreAssenzaMese = CedolinoCorrente.OreAssenzaMese / cent;
            }
          }
        }
      }

      // contatori mese derivanti da voci tipo gestione presenze
      CalcolaContatoriCoefficienti();

      // Linked and manual items are merged into a new collection, so either list may be null
      // without breaking the loop.
      ObservableCollection<Cedolinicorpo> listaVC = new();
      if (ListaVocicorpoCollegate != null) listaVC = new ObservableCollection<Cedolinicorpo>(listaVC.Concat(ListaVocicorpoCollegate));
      if (ListaVocicorpoManuali != null) listaVC = new ObservableCollection<Cedolinicorpo>(listaVC.Concat(ListaVocicorpoManuali));

      foreach (Cedolinicorpo cc in listaVC)
      {
        Vocipaga vp = cc.Voce;
        if (vp != null && vp.TipoMoltiplicatore != null)
        {
          // TipoMoltiplicatore picks the counter: 2 and 5 holidays, 3 and 6 leave, 7 thirteenth, 8
          // fourteenth; 1, 4, 10 and any other value leave the counters untouched.
          switch (vp.TipoMoltiplicatore)
          {
            case 1:
            case 4:
              break;

            case 2:
            case 5:
              // Moltiplicatore.Value throws if the item has no multiplier; the quantity is
              // converted to the accrual unit, so with daily accrual an hour item of 16 and oreG 8
              // becomes 2.00 days, with hourly accrual a day item of 2 becomes 16.00 hours.
              decimal a = cc.Moltiplicatore.Value;
              if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G" && vp.Tipo == "H")
                a = Math.Round(a / oreG, 2);
              if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie != "G" && vp.Tipo == "G")
                a = Math.Round(a * oreG, 2);

              // A competence type of "T" lowers the month total, every other type raises it.
              if (vp.TipoCompetenza == "T")
                CedolinoCorrente.FerieMese -= a;
              else
                CedolinoCorrente.FerieMese += a;
              break;

            case 3:
            case 6:
              // Same unit conversion and sign rule as holidays, driven by the leave accrual type.
              decimal b = cc.Moltiplicatore.Value;
              if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G" && vp.Tipo == "H")
                b = Math.Round(b / oreG, 2);
              if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi != "G" && vp.Tipo == "G")
                b = Math.Round(b * oreG, 2);

              if (vp.TipoCompetenza == "T")
                CedolinoCorrente.PermessiMese -= b;
              else
                CedolinoCorrente.PermessiMese += b;
              break;

            // Thirteenth and fourteenth take the raw multiplier with no unit conversion.
            case 7:
              if (vp.TipoCompetenza == "T")
                CedolinoCorrente.TredicesimaMese -= cc.Moltiplicatore;
              else
                CedolinoCorrente.TredicesimaMese += cc.Moltiplicatore;
              break;

            case 8:
              if (vp.TipoCompetenza == "T")
                CedolinoCorrente.QuattordicesimaMese -= cc.Moltiplicatore;
              else
                CedolinoCorrente.QuattordicesimaMese += cc.Moltiplicatore;
              break;

            case 10:
              // nulla (voce percentuale su altra voce)
              break;
          }
        }
      }

      // buffer
      DipendenteCorrente.Buffer[87] = (decimal)(((CedolinoCorrente.FerieResidue + CedolinoCorrente.FerieMaturate + CedolinoCorrente.CoefficienteFerie) - CedolinoCorrente.FerieGodute) - CedolinoCorrente.FerieMese);
      // Slots 87 and 88 hold residue + accrued + coefficient − taken − this month, e.g. 10 + 2 + 0
      // − 3 − 1.5 = 7.5, and are then copied into the footer so footer and buffer match.
      DipendenteCorrente.Buffer[88] = (decimal)(((CedolinoCorrente.PermessiResidui + CedolinoCorrente.PermessiMaturati + CedolinoCorrente.CoefficientePermessi) - CedolinoCorrente.PermessiGoduti) - CedolinoCorrente.PermessiMese);

      // scrive i dati calcolati nel piede del cedolino
      CedolinoCorrente.FerieResidueMese = DipendenteCorrente.Buffer[87];
      CedolinoCorrente.PermessiResiduiMese = DipendenteCorrente.Buffer[88];

      // giorni retribuiti attuali
      DipendenteCorrente.Buffer[109] = DatoStorico(StoricoCedolini, "GiorniRetribuiti");
      // Slot 109 is the historical paid-days total from StoricoCedolini, plus this payslip's
      // GiorniRetribuiti only when that is present and non-zero.
      if (!FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.GiorniRetribuiti))
      {
        DipendenteCorrente.Buffer[109] += CedolinoCorrente.GiorniRetribuiti.Value;
      }
    }

    /// <summary>
    /// Builds a linked item whose multiplier is an attendance total converted to the item's unit;
    /// with pt null hour and day items get a multiplier of 1.
    /// </summary>
    private void AggiungiVocecorpoCollegata(Vocipaga voce, PresenzeTotali pt)
    {
      int moltiplicatore = 1;
      decimal prod = 1;
      if (pt != null)
      {
        // oreG is computed here exactly as in AggiornaContatori, so counters and items use the
        // same day length only while both copies stay in step.
        prod = pt.Valore;
        decimal oreG = 1;
        if (DipendenteCorrente.OreSettimanaliEffettive != 0)
        {
          // scorciatoie
          if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5")
            oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 5, 2);
          if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
            oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
          if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
          {
            int ggLav = 0;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreDomenica)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreLunedi)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMartedi)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi)) ggLav++;
            if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreSabato)) ggLav++;
            if (ggLav != 0)
              oreG = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / ggLav, 2);
          }
        }

        // A day-input total on an hour item is multiplied by oreG (3 days × 8 = 24.00), an
        // hour-input total on a day item is divided (24 / 8 = 3.00), matching units are kept.
        Presenzecodici pc = ListaPresenzecodici.FirstOrDefault(x => x.Id == pt.IdPresenzecodici);
        if (pc != null)
        {
          // eventuale conversione ore <-> giorni
          switch (voce.Tipo)
          {
            case "H":
              if (!pc.swInputOre) prod = Math.Round(prod * oreG, 2);
              break;
            case "G":
              if (pc.swInputOre) prod = Math.Round(prod / oreG, 2);
              break;
          }
        }
        else
        {
          // With an unknown attendance code a day item falls back to the payslip's days worked,
          // and an hour item keeps the raw total.
          if (voce.Tipo == "G") prod = (decimal)CedolinoCorrente.GiorniLavorati;
        }
      }

      Cedolinicorpo cc = new()
      {
        Tipo = "C",
        IdVoce = voce.Id,
        Voce = voce
      };
      // Every item except the first in Struttura takes the shifted-calendar flag, so CalcolaVoce
      // reads bridator base from MinimiMP.
      if (CedolinitipiCorrente.swCalendarioSfasato == true && voce.Id != DipendenteCorrente.Struttura[0].IdVoce)
        cc.swCalendarioSfasato = true;
      // Only hour and day items take the attendance quantity; other types get 1, which CalcolaVoce
      // may still replace through its multiplier rules.
      if (voce.Tipo == "H" || voce.Tipo == "G")
        cc.Moltiplicatore = prod;
      else
        cc.Moltiplicatore = moltiplicatore;
      CalcolaVoce(cc);
      ListaVocicorpoCollegate.Add(cc);
    }
    /// <summary>
    /// Uses the given multiplier as is, with the same shifted-calendar rule as the attendance
    /// overload.
    /// </summary>
    private void AggiungiVocecorpoCollegata(Vocipaga voce, decimal moltiplicatore)
    {
      decimal prod = moltiplicatore;

      Cedolinicorpo cc = new()
      {
        Tipo = "C",
        IdVoce = voce.Id,
        Voce = voce,
        Moltiplicatore = prod
      };
      if (CedolinitipiCorrente.swCalendarioSfasato == true && voce.Id != DipendenteCorrente.Struttura[0].IdVoce)
        cc.swCalendarioSfasato = true;

      CalcolaVoce(cc);
      ListaVocicorpoCollegate.Add(cc);
    }
    /// <summary>
    /// Takes the element's quantity as multiplier, or 1 when it is zero; this overload does not set
    /// the shifted-calendar flag.
    /// </summary>
    private void AggiungiVocecorpoCollegata(Vocipaga voce, ElementiRetributivi per)
    {
      int moltiplicatore = 1;
      Cedolinicorpo cc = new()
      {
        Tipo = "C",
        IdVoce = voce.Id,
        Voce = voce
      };
      if (per.Quantita != 0)
        cc.Moltiplicatore = per.Quantita;
      else
        cc.Moltiplicatore = moltiplicatore;
      CalcolaVoce(cc);
      ListaVocicorpoCollegate.Add(cc);
    }
    /// <summary>
    /// A null or zero datobase leaves DatoBase for CalcolaVoce to fill; a null or zero multiplier
    /// becomes 1.
    /// </summary>
    private void AggiungiVocecorpoCollegata(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, bool swvoceforzata)
    {
      int moltiplicatore1 = 1;
      Cedolinicorpo cc = new()
      {
        Tipo = "C",
        IdVoce = voce.Id,
        Voce = voce
      };
      if (!FunzioniNumeriche.IsNullOrZero(datobase)) cc.DatoBase = datobase;
      if (!FunzioniNumeriche.IsNullOrZero(moltiplicatore)) cc.Moltiplicatore = moltiplicatore; else cc.Moltiplicatore = moltiplicatore1;
      cc.swVoceForzata = swvoceforzata;
      CalcolaVoce(cc);
      ListaVocicorpoCollegate.Add(cc);
    }

    /// <summary>
    /// Adds an item that already has its amount: the product equals datobase and CalcolaVoce is not
    /// run, so no rules, increases or percentages touch it.
    /// </summary>
    private void AggiungiVocecorpoCollegataTredicesima(Vocipaga voce, decimal? datobase)
    {
      int moltiplicatore = 1;
      Cedolinicorpo cc = new()
      {
        Tipo = "C",
        IdVoce = voce.Id,
        Voce = voce,
        DatoBase = datobase,
        Moltiplicatore = moltiplicatore,
        Prodotto = datobase
      };
      ListaVocicorpoCollegate.Add(cc);
    }

    // calcola una singola voce
    internal void CalcolaVoce(Cedolinicorpo cc)
    {
      // swSalario marks a monthly item whose base came from the minimum tables, which enables the
      // rateo substitution further down.
      bool swSalario = false;


      // A non-null result of the base rules wins; only otherwise, and only for items with no
      // linked element, is the base read from the minimum tables by unit.
      decimal? calcolo = CalcolaCalcoliVoce(cc.Voce.CalcoliDatoBase);
      if (calcolo != null) cc.DatoBase = calcolo;

      // se non ho ancora compilato il dato base lo cerco sulle variabili base
      if (calcolo == null)
      {
        if (cc.Voce.CollegamentoElemento == null)
        {
          switch (cc.Voce.Tipo)
          {
            case "H":
              cc.DatoBase = (decimal?)DipendenteCorrente.Minimi.RetribuzioneOraria;
              if (cc.swCalendarioSfasato == true) cc.DatoBase = (decimal?)DipendenteCorrente.MinimiMP.RetribuzioneOraria;
              break;
            case "G":
              cc.DatoBase = (decimal?)DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
              if (cc.swCalendarioSfasato == true) cc.DatoBase = (decimal?)DipendenteCorrente.MinimiMP.RetribuzioneGiornaliera;
              break;
            case "M":
              cc.DatoBase = Math.Round((decimal)DipendenteCorrente.Minimi.RetribuzioneMensile, 2);
              if (cc.swCalendarioSfasato == true) cc.DatoBase = Math.Round((decimal)DipendenteCorrente.MinimiMP.RetribuzioneMensile, 2);
              swSalario = true;
              break;
          }
        }
      }

      // compenso maggiorazioni contrattuali
      bool swOK = false;
      if (cc.Voce.CollegamentoMaggiorazione != null)
      {
        // A contract increase for the item replaces the percentage step; type "S" adds 100, so 25
        // becomes a 125% factor and a base of 10.00 gives 12.50, while 25 without "S" gives 2.50;
        // DatoBase.Value throws if no base was found.
        Contrattimaggiorazioni cm = DipendenteCorrente.Contratto.ListaMaggiorazioni.FirstOrDefault(x => x.IdTipiMaggiorazione == cc.Voce.CollegamentoMaggiorazione);
        if (cm != null)
        {
          decimal p = cm.Valore;
          if (cm.Tipo == "S") p = p + 100;
          cc.DatoBase = Math.Round(cc.DatoBase.Value * p / 100, 2);
          swOK = true;
        }
      }

      // percentuale di retribuzione
      if (!swOK)
      {
        // Used only when no contract increase applied, e.g. 60 percent of a base of 50.00 gives
        // 30.00.
        if (!FunzioniNumeriche.IsNullOrZero(cc.Voce.PercentualeRetribuzione)) cc.DatoBase = Math.Round((decimal)cc.DatoBase * (decimal)cc.Voce.PercentualeRetribuzione / 100, 2);
      }

      // calcolo del moltiplicatore
      calcolo = CalcolaCalcoliVoce(cc.Voce.CalcoliMoltiplicatore);
      // A non-null multiplier rule overrides the multiplier set by the caller.
      if (calcolo != null) cc.Moltiplicatore = calcolo;

      // se non ho calcoli senza rateo allora imposto il rateo come quantita'
      if (swSalario && calcolo == null) cc.DatoBase = DipendenteCorrente.Minimi.RetribuzioneRateo;

      // The product is set when base and multiplier are both present or the type is "I" or "N":
      // base × multiplier rounded to cents (12.50 × 3 = 37.50), or the base alone, possibly null;
      // otherwise Prodotto keeps its value; a monthly item without multiplier rule gets the rateo
      // as base after the increase and percentage steps, so those do not reach it.
      if (!((cc.DatoBase == null || cc.Moltiplicatore == null) && cc.Voce.Tipo != "I") || cc.Voce.Tipo == "N")
      {
        if (cc.Moltiplicatore != null && cc.DatoBase != null)
          cc.Prodotto = Math.Round((decimal)cc.DatoBase * (decimal)cc.Moltiplicatore, 2);
        else
          cc.Prodotto = cc.DatoBase;
      }
    }

    // calcola il minimo lordo partendo da quello netto
    // cicla sul calcolo cedolino per determinare il lordo
    // la voce indicata non sara' mostrata nelle voci del cedolino
    private decimal? CalcolaLordodaNetto(Cedolinicorpo cc)
    {
      // The flag stays set for the whole search; cc is added to the manual list only if absent, so
      // every CalcoloCedolino run includes it, and is removed afterwards only if added here.
      swCalcolaLordodaNetto = true;

      bool swAggiunto = false;
      if (ListaVocicorpoManuali.IndexOf(cc) == -1)
      {
        ListaVocicorpoManuali.Add(cc);
        swAggiunto = true;
      }

      // dato definitivo
      decimal dd;

      // funziona se sei fortunato
      decimal? netto = cc.DatoBase;
      // cc.DatoBase holds the target net and must not be null; the gross starts at the net and
      // climbs with steps of 1000, 100, 10, 1, 0.1 and 0.01, each inner loop adding a step and
      // rerunning CalcoloCedolino until Netto minus BonusDL662014 reaches the target.
      decimal dbnetto = (decimal)netto;
      decimal temporaneo = dbnetto;

      // deve dapprincipio funzionare su importi elevati
      // tagliando le cifre dopo la virgola
      decimal delta = 1000;

      // With a target of 1000, gross 2000 reaches it, so it steps back to 1000 with step 100; if
      // 1400 reaches it, back to 1300 with step 10, and so on; an exact match or the 0.01 step
      // stops with temporaneo at the first gross reaching the target.
      while (delta >= (decimal)0.01)
      {
        do
        {
          temporaneo = temporaneo + delta;
          cc.DatoBase = temporaneo;
          cc.Prodotto = temporaneo;
          CalcoloCedolino();
          netto = FunzioniNumeriche.SottraiValore(CedolinoCorrente.Piede.Netto, CedolinoCorrente.Piede.BonusDL662014);
          dd = dbnetto;
        } while (netto < dd);

        // avrebbe potuto funzionare subito
        netto = FunzioniNumeriche.SottraiValore(CedolinoCorrente.Piede.Netto, CedolinoCorrente.Piede.BonusDL662014);
        dd = dbnetto;
        if (netto == dd || delta == 0.01M) break;
        temporaneo = temporaneo - delta;
        delta = delta / 10;
      }

      // cc keeps the last tried gross in DatoBase and Prodotto after the search.
      if (swAggiunto) ListaVocicorpoManuali.Remove(cc);
      swCalcolaLordodaNetto = false;

      return temporaneo;
    }
  }
}
