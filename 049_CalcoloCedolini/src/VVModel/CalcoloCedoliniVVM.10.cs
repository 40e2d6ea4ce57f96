using System;
using System.Linq;
using System.ComponentModel;
using System.Windows;
using Libreria;
using LibreriaPaghe;
using Presenze.Model;
using CalcoloCedolini.Model;

namespace CalcoloCedolini.VVModel
{
  public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
  {
    #region Proprietà Virtuali
    public void CalcolaTempi()
    {
      // Returns before the reset below, so payslips of this pay type keep whatever times they
      // already hold.
      if (AttivitaCorrente.TipoPaghe == "P") return;
      Aziendeenti ente = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215);

      int giornoUnitario = 1;
      int sogliaOrePartTime = 24;
      int maxGiorniRetribuiti = 26;

      // Snapshot taken before the reset on purpose: if the payslip is flagged as manually edited,
      // these values are restored at the end and override everything computed here.
      decimal? store_oreretribuite = CedolinoCorrente.OreRetribuite;
      decimal? store_oreretribuiti = CedolinoCorrente.GiorniRetribuiti;
      decimal? store_oreretribuiuscita = CedolinoCorrente.GiorniLavorati;
      int? store_giornidetrazioni = CedolinoCorrente.GiorniDetrazioni;

      int giornoRiposo = 0;
      if(DipendenteCorrente.Rapportolavorovarianti.GiornoRiposo != null) giornoRiposo = (int)DipendenteCorrente.Rapportolavorovarianti.GiornoRiposo;

      //Reset Import
      CedolinoCorrente.OreRetribuite = 0;
      CedolinoCorrente.GiorniRetribuiti = 0;
      CedolinoCorrente.OreLavorate = 0;
      CedolinoCorrente.GiorniLavorati = 0;
      CedolinoCorrente.GiorniDetrazioni = 0;
      CedolinoCorrente.GiorniAnf = 0;

      // Non-"O" payslips leave here after the reset, so they end up with all times at zero rather
      // than with their old values.
      if (CedolinitipiCorrente.Tipo != "O") return;

      if (DipendenteCorrente.datafine < new DateTime(AnnoCalendario, MeseCalendario, 1)) return;

      //Preparazione variabili
      bool rapportoArtificiale = false;
      // A relationship that does not cover the whole month is treated as partial. Such a payslip
      // still counts paid days toward allowance days, never gets the fixed 26 allowance days, and
      // gets MancatoLavoro computed for monthly pay.
      if (DipendenteCorrente.datainizio.Day != 1 || DipendenteCorrente.datafine.Day != DateTime.DaysInMonth(AnnoCalendario, MeseCalendario)) rapportoArtificiale = true;

      // Number of weekdays with scheduled hours in a structured ("A") schedule. A value of 5 means
      // one weekday besides Sunday has no hours yet still counts as paid (see the checks below).
      int SettimanaNumGG = 0;
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
      {
        if (!DipendenteCorrente.Rapportolavorovarianti.OreLunedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreMartedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreMercoledi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreGiovedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreVenerdi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreSabato.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero()) SettimanaNumGG++;
      }

      DateTime giorno = DipendenteCorrente.datainizio;
      while (giorno <= DipendenteCorrente.datafine)
      {
        // Deduction days count every calendar day of the relationship, Sundays included; codes
        // flagged for fiscal exclusion subtract from this later.
        CedolinoCorrente.GiorniDetrazioni += 1;

        bool incremento = true;
        bool incrementoAnf = true;

        decimal orePresenza = 0;
        Presenze.Model.Presenze presenzaPresenza;
        presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);

        if(DipendenteCorrente.TipoPresenze == 2)
        {
          if (presenzaPresenza != null) orePresenza = presenzaPresenza.ValoreAppoggio;
          if(orePresenza == 0)
          {
            incrementoAnf = false;
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale != "5" || giorno.DayOfWeek != DayOfWeek.Saturday) incremento = false;
            // With a five-day structured week, a zero-hour day other than Sunday stays paid, e.g.
            // the free Saturday, so the paid-day count still reaches 26 in a full month.
            if (SettimanaNumGG == 5 && (int)giorno.DayOfWeek != 0) incremento = true;
          }
        }
        else
        {
          switch (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale)
          {
            case "5":
                if (giorno.DayOfWeek == DayOfWeek.Sunday) incremento = false;
                if (giorno.DayOfWeek == DayOfWeek.Sunday || giorno.DayOfWeek == DayOfWeek.Saturday) incrementoAnf = false;
                // Saturday is a paid day with zero hours, so the hours go to Monday–Friday only;
                // e.g. 40 weekly hours give 8 per day.
                if (incremento && giorno.DayOfWeek != DayOfWeek.Saturday) orePresenza = DipendenteCorrente.OreSettimanaliEffettive / 5;
                break;
            case "6":
                if ((int)giorno.DayOfWeek == giornoRiposo) incremento = false;
                if ((int)giorno.DayOfWeek == giornoRiposo) incrementoAnf = false;
                // Six-day schedule: every day but the rest day is paid; e.g. 36 weekly hours give
                // 6 per day.
                if (incremento) orePresenza = DipendenteCorrente.OreSettimanaliEffettive / 6;
                break;
            default:
              orePresenza = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);
              if (orePresenza == 0)
              {
                incremento = false;
                incrementoAnf = false;
                if (SettimanaNumGG == 5 && (int)giorno.DayOfWeek != 0) incremento = true;
              }
              break;
          }
        }

        if (incremento) //Incrementa il computo delle ore retribuite e giorni retribuiti
        {
          CedolinoCorrente.GiorniRetribuiti += 1;
          CedolinoCorrente.OreRetribuite += orePresenza;
        }
        
        // On a partial month, a paid day also counts as an allowance day even when it is not an
        // allowance day itself (such as a paid Saturday on a five-day week).
        if (incrementoAnf || (rapportoArtificiale && incremento)) CedolinoCorrente.GiorniAnf += 1; //Incrementa i giorni ANF

        if (presenzaPresenza != null) //Se è presente una giornata di presenza
        {
          if (presenzaPresenza.Valore != 0) //Caso di ore effettuate
          {
            CedolinoCorrente.OreLavorate += presenzaPresenza.Valore;
            CedolinoCorrente.GiorniLavorati += 1;
            // A day with actual hours always ends up as an allowance day, even on a day the
            // schedule excludes.
            if (!incrementoAnf) CedolinoCorrente.GiorniAnf += 1;
          }

          foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici) //Valutazione sul numero di codici inseriti
          {
            Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
            bool calcoloGiaContemplato = false;

            if (codicePresenza != null)
            {
              if (!codicePresenza.swInputOre)
              {
                if (codicePresenza.swEsclusioneGGRetribuiti == true || 
                    (codicePresenza.swEsclusioneGGRetribuiti == true && 
                     codiceInserito.Valore.ToDecimal() == Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, presenzaPresenza.Data)))
                {

                  // The paid day is removed only if this iteration added it, so a code on an
                  // unpaid day cannot push the counts below what was added. Type 6 codes put back
                  // the allowance day just taken off.
                  if (incremento)
                  {
                    calcoloGiaContemplato = true;
                    CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
                    CedolinoCorrente.OreRetribuite -= orePresenza;
                    CedolinoCorrente.GiorniAnf -= 1;
                    if (codicePresenza.Tipo == 6) CedolinoCorrente.GiorniAnf += 1;
                  }
                }
                else
                  CedolinoCorrente.OreRetribuite += (( codiceInserito.Valore).ToDecimal());

                if (codicePresenza.swEsclusioneGGFiscali == true)
                  CedolinoCorrente.GiorniDetrazioni -= 1;

              }
              

              else
              {
                
                if (codicePresenza.swEsclusioneGGRetribuiti == true)
                {
                 
                  if (incremento)
                  {
                    // A code covering exactly the day's hours removes the whole paid day. A
                    // smaller value only takes bridator hours off, and the day stays paid.
                    if (codiceInserito.Valore.ToDecimal() == presenzaPresenza.ValoreAppoggio)
                    {
                      calcoloGiaContemplato = true;
                      CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
                      CedolinoCorrente.GiorniAnf -= 1;
                      if (codicePresenza.Tipo == 6) CedolinoCorrente.GiorniAnf += 1;
                      CedolinoCorrente.OreRetribuite -= orePresenza;
                    }
                    else
                    {
                      CedolinoCorrente.OreRetribuite -= ( codiceInserito.Valore).ToDecimal();
                      // On a five-day week, a type 6 code on a zero-hour Saturday adds back the
                      // hours just subtracted, so the net change in paid hours is zero.
                      if (codicePresenza.Tipo == 6 && DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5" && presenzaPresenza.Data.DayOfWeek == DayOfWeek.Saturday && orePresenza == 0) CedolinoCorrente.OreRetribuite += (codiceInserito.Valore).ToDecimal();
                    }
                  }
                }
                if (codicePresenza.swEsclusioneGGFiscali == true)
                  CedolinoCorrente.GiorniDetrazioni -= 1;
              }
              // Type 6 codes not yet handled above adjust paid days separately. An empty value, or
              // one that differs from the day's hours, removes the day only on a zero-hour
              // Saturday of a five-day week. A value equal to the day's hours always removes it.
              if (!calcoloGiaContemplato && codicePresenza.Tipo == 6)
              {
                if (codiceInserito.Valore.IsNullOrZero() || codiceInserito.Valore.ToDecimal() != orePresenza)
                {
                  if (orePresenza == 0 && codiceInserito.Valore > 0 && DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5" && presenzaPresenza.Data.DayOfWeek == DayOfWeek.Saturday)
                  {
                    CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;

                  }
                }
                else CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
              }
            }
          }
        }

        
        giorno = giorno.AddDays(1);
        
      }

      if (CedolinoCorrente.swEsclusioneDetrazione == true && !CedolinoCorrente.GiorniDetrazioni.IsNullOrZero())
      {
        if (InfoGlobali.LicenzaUso != "21")
        {
          // The question defaults to No, so dismissing the dialog keeps the computed deduction
          // days.
          if (MessageBox.Show("Azzero i giorni detrazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            CedolinoCorrente.GiorniDetrazioni = 0;
        }
      }

      CedolinoCorrente.OreCig = 0;
      CedolinoCorrente.OreMalattia = 0;
      CedolinoCorrente.OreInfortunio = 0;
      CedolinoCorrente.OreAltriEventi = 0;

      // Events with no calculation lines contribute nothing and are skipped.
      foreach (Cedolinieventi evento in DipendenteCorrente.ListaCedolinieventi.Where(z => z.ListaCalcoli.Count() != 0))
      {
        switch (evento.Tipo)
        {
          case "C":
            CedolinoCorrente.OreCig = CedolinoCorrente.OreCig + evento.OreIndennita;
            break;
          case "M":
            CedolinoCorrente.OreMalattia = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreMalattia, evento.ListaCalcoli.Sum(x =>x.AssenzaLavoro));
            break;
          case "I":
            CedolinoCorrente.OreInfortunio = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreInfortunio, evento.ListaCalcoli.Sum(x => x.AssenzaLavoro));
            break;
          default:
            CedolinoCorrente.OreAltriEventi = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreAltriEventi, evento.ListaCalcoli.Sum(x => x.AssenzaLavoro));
            break;
        }
      }
      // Wage-supplement hours count as paid hours when checking the threshold for full allowance
      // days below.
      decimal oreDaMinimale = CedolinoCorrente.OreCig.ToDecimal();


      if (!DipendenteCorrente.Rapportolavorovarianti.OrePartTime.IsNullOrZero())
      {
        // A part-time value of 24 or more on a full month fixes allowance days at 26, whatever the
        // daily count gave.
        if (DipendenteCorrente.Rapportolavorovarianti.OrePartTime >= sogliaOrePartTime && !rapportoArtificiale) CedolinoCorrente.GiorniAnf = 26;
      }
      else
      {
        // Full-time threshold is 104 paid hours, or 130 for the listed insurance qualifications.
        // Reaching it on a full month fixes allowance days at 26.
        decimal limit = 104;
        switch (DipendenteCorrente.Qualifica.QualificaAssicurativa)
        {
          case "2":
          case "3":
          case "7":
          case "9":
          case "R": 
            limit = 130; 
            break;
        }

        if (CedolinoCorrente.OreRetribuite + oreDaMinimale >= limit && !rapportoArtificiale) CedolinoCorrente.GiorniAnf = 26;
      }


      // Five-day schedule: a Saturday was counted as paid in every week. These passes take it back
      // off for weeks that had no real work.
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") //Se orario con riposo il sabato
      {
        int codPresenzaRiposo = 0;
        if (provider.DGpaghe.CodPresRiposo == null) codPresenzaRiposo = 0; else codPresenzaRiposo = (int)provider.DGpaghe.CodPresRiposo;

        decimal ore = 0;
        int conteggioNormale = 0;
        int conteggioRiposo = 0;
        int altreIndennita = 0;

        //Verifica se aveva solo un sabato a riposo
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            if (giorno.DayOfWeek != DayOfWeek.Sunday && giorno.DayOfWeek != DayOfWeek.Saturday) conteggioNormale++; //Computo dei giorni feriali

            if (presenza.Valore != 0) ore = ore + presenza.Valore; //Computo delle ore di presenza

            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.Tipo == 6) conteggioRiposo++;
                
                if (codicePresenza.Tipo != 6 && codicePresenza.Id != codPresenzaRiposo) altreIndennita++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          // The week closes after the counters for Saturday are added, because the day has already
          // moved on to Sunday. It also closes when the advanced day equals the end date and that
          // end date is a Saturday.
          if ((int)giorno.DayOfWeek == 0 || (giorno == DipendenteCorrente.datafine && giorno.DayOfWeek == DayOfWeek.Saturday))
          {
            // A week where every weekday with a record carries a type 6 code, no hours were
            // worked, and no other code except the rest code was entered loses one paid day.
            if (conteggioRiposo > 0 && conteggioRiposo == conteggioNormale && altreIndennita == 0 && ore == 0)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            ore = 0;
            conteggioNormale = 0;
            conteggioRiposo = 0;
            altreIndennita = 0;
          }
        }


        //Verifica se aveva solo un sabato di cantiere altro
        int conteggioCantiereAltro = 0;
        conteggioNormale = 0;
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            if (giorno.DayOfWeek != DayOfWeek.Sunday && giorno.DayOfWeek != DayOfWeek.Saturday) conteggioNormale++; //Computo dei giorni feriali
            
            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.swGestioneAltroCantiere == true) conteggioCantiereAltro++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          if ((int)giorno.DayOfWeek == 0 || (giorno == DipendenteCorrente.datafine && giorno.DayOfWeek == DayOfWeek.Saturday))
          {
            // A week whose weekdays all carry codes for another site also loses one paid day. At
            // least one weekday record is needed, so an empty week never subtracts.
            if (conteggioNormale > 0 && conteggioNormale == conteggioCantiereAltro)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            conteggioNormale = 0;
            conteggioCantiereAltro = 0;
          }
        }
      }


      //Verifica se aveva solo giorni a riposo il sabato con orario strutturato
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A" && SettimanaNumGG == 5 && DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero())
      {
        int? codPresenzaRiposo = provider.DGpaghe.CodPresRiposo;
        if (codPresenzaRiposo == null) codPresenzaRiposo = 0;

        decimal ore = 0;
        int conteggioNormale = 0;
        int conteggioRiposo = 0;
        int altreIndennita = 0;

        bool domenicaCheResetta = false;

        //Verifica se aveva solo un sabato a riposo
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            decimal oreGG = Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);
            // A zero-hour day other than Sunday arms the week check. The week is evaluated only
            // after that day has been seen and a Sunday or the end date is reached.
            if (oreGG != 0) conteggioNormale++; else { if (giorno.DayOfWeek != DayOfWeek.Sunday) domenicaCheResetta = true; } //Computo dei giorni feriali
            
            if (presenza.Valore != 0) ore = ore + presenza.Valore; //Computo delle ore di presenza

            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.Tipo == 6) conteggioRiposo++;

                if (codicePresenza.Tipo != 6 && codicePresenza.Id != (int)codPresenzaRiposo) altreIndennita++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          if (domenicaCheResetta && ((int)giorno.DayOfWeek == 0 || giorno == DipendenteCorrente.datafine))
          {
            if (conteggioRiposo > 0 && conteggioRiposo == conteggioNormale && altreIndennita == 0 && ore == 0)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            ore = 0;
            conteggioNormale = 0;
            conteggioRiposo = 0;
            altreIndennita = 0;
            domenicaCheResetta = false;
          }
        }
      }

      CedolinoCorrente.swMancatoRispettoMinimale = false;

      int counterMancatoRispettoMinimale = 0;
      for (giorno = DipendenteCorrente.datainizio; giorno <= DipendenteCorrente.datafine; giorno = giorno.AddDays(1))
      {
        Presenze.Model.Presenze presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);

        if (presenzaPresenza != null)
        {
          decimal oreGG = Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);

          foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici) //Valutazione sul numero di codici inseriti
          {
            Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
            if (codicePresenza != null)
            {
              // Flags any type 6 code whose value differs from the scheduled hours of that day; a
              // single mismatch in the month sets the flag.
              if (codicePresenza.Tipo == 6 && codiceInserito.Valore != oreGG) counterMancatoRispettoMinimale++;
            }
          }
        }
      }
      if (counterMancatoRispettoMinimale != 0) CedolinoCorrente.swMancatoRispettoMinimale = true;


      //Controlli rapporti di tipo agricolo con codifgica operai a tempo determinato
      if (DipendenteCorrente.swAgricoloOTD)
      {
        CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
        // Fixed-term agricultural workers are paid for days worked only, and deduction days are
        // 1.2 times those days; e.g. 10 worked days give 12.
        CedolinoCorrente.GiorniDetrazioni = (int)Math.Round(CedolinoCorrente.GiorniLavorati.Value * 1.2m, 0);
      }

      if (AttivitaCorrente.swRaggruppamentoCedolini == true && AttivitaCorrente.TipoPaghe == "E")
      {
        CedolinoCorrente.OreRetribuite = 0;
        CedolinoCorrente.GiorniRetribuiti = 0;
        CedolinoCorrente.GiorniLavorati = 0;
        CedolinoCorrente.GiorniAnf = 0;
        CedolinoCorrente.OreLavorate = 0;
        CedolinoCorrente.GiorniDetrazioni = 0;
        foreach (RapportiPelreLixxtraDate extraRapporto in DipendenteCorrente.RapportiPelreLixxtraDate)
        {
          for (giorno = extraRapporto.DataInizio; giorno <= extraRapporto.DataFine; giorno = giorno.AddDays(1))
          {
            decimal Ore = 0;
            Presenze.Model.Presenze presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
            if (presenzaPresenza != null)
            {
              if(!presenzaPresenza.Valore.IsNullOrZero()) Ore = presenzaPresenza.Valore;
              foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici)
              {
                if (!codiceInserito.Valore.IsNullOrZero())
                {
                  Ore = Ore + codiceInserito.Valore.Value;
                }
              }

              // Allowance days here count only days that have a record.
              CedolinoCorrente.GiorniAnf += 1;
            }
            
            // A day with no hours falls back to a sixth of the weekly hours; e.g. 40 weekly hours
            // give 6.67.
            if(Ore.IsNullOrZero()) Ore = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
            
            CedolinoCorrente.GiorniDetrazioni += 1;
            CedolinoCorrente.GiorniRetribuiti += 1;
            CedolinoCorrente.OreRetribuite += Ore;
            CedolinoCorrente.OreLavorate += Ore;

            CedolinoCorrente.GiorniLavorati += 1;
          }
        }
      }

      //Controllo sui codici H0 (a valore)
      if (DipendenteCorrente.Qualifica.TipoContribuzione == "G0" || DipendenteCorrente.Qualifica.TipoContribuzione == "H0")
      {
        CedolinoCorrente.OreRetribuite = 0;
        CedolinoCorrente.GiorniRetribuiti = 0;
        CedolinoCorrente.GiorniLavorati = 0;
        CedolinoCorrente.GiorniAnf = 0;
        CedolinoCorrente.OreLavorate = 0;
        CedolinoCorrente.GiorniDetrazioni = 0;
        foreach (var pres in ListaPresenzeCedolino)
        {
          if (!pres.Valore.IsNullOrZero())
          {
            CedolinoCorrente.GiorniDetrazioni += 1;
            CedolinoCorrente.GiorniRetribuiti += 1;
            CedolinoCorrente.GiorniAnf += 1;
            CedolinoCorrente.OreRetribuite += pres.Valore;
            CedolinoCorrente.OreLavorate += pres.Valore;
            CedolinoCorrente.GiorniLavorati += 1;
          }
        }
      }


      if (CedolinoCorrente.OreRetribuite.IsNullOrZero()) CedolinoCorrente.OreRetribuite = 0;

      // Paid days are capped at 26 but not floored, so the subtractions above can leave them
      // negative. Allowance days are kept between 0 and 26.
      if (CedolinoCorrente.GiorniRetribuiti > maxGiorniRetribuiti) CedolinoCorrente.GiorniRetribuiti = maxGiorniRetribuiti;
      if (CedolinoCorrente.GiorniAnf > 26) CedolinoCorrente.GiorniAnf = 26; else if (CedolinoCorrente.GiorniAnf < 0) CedolinoCorrente.GiorniAnf = 0;


      // The buffer is written after the caps but before the manual restore. The restore rewrites
      // the same slots only for values that were not null, so restored nulls leave the computed
      // figures in the buffer.
      DipendenteCorrente.Buffer[24] = CedolinoCorrente.GiorniAnf.Value;
      DipendenteCorrente.Buffer[36] = CedolinoCorrente.OreLavorate.Value;
      DipendenteCorrente.Buffer[37] = CedolinoCorrente.GiorniLavorati.Value;

      DipendenteCorrente.Buffer[41] = CedolinoCorrente.OreRetribuite.Value;
      DipendenteCorrente.Buffer[42] = CedolinoCorrente.GiorniRetribuiti.Value;

      DipendenteCorrente.Buffer[111] = CedolinoCorrente.GiorniDetrazioni.Value;


      if (CedolinoCorrente.swTempiModificati == true) //Ripristino dei valori inseriti manualmente
      {
        // Worked hours and allowance days are not restored and keep the computed values, except
        // the worked-hours case just below.
        CedolinoCorrente.OreRetribuite = store_oreretribuite; if (store_oreretribuite.HasValue) DipendenteCorrente.Buffer[41] = store_oreretribuite.Value;
        CedolinoCorrente.GiorniRetribuiti = store_oreretribuiti; if (store_oreretribuiti.HasValue) DipendenteCorrente.Buffer[42] = store_oreretribuiti.Value;
        CedolinoCorrente.GiorniDetrazioni = store_giornidetrazioni; if (store_giornidetrazioni.HasValue) DipendenteCorrente.Buffer[111] = store_giornidetrazioni.Value;
        CedolinoCorrente.GiorniLavorati = store_oreretribuiuscita; if (store_oreretribuiuscita.HasValue) DipendenteCorrente.Buffer[37] = store_oreretribuiuscita.Value;

        if (InfoGlobali.LicenzaUso == "836" && AttivitaCorrente.swRaggruppamentoCedolini == true) CedolinoCorrente.OreLavorate = store_oreretribuite;
      }

      if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") //Se mensile
      {
        // Calcola e memorizza il mancato lavoro
        bool test = true;
        if (test)
        {
          if (rapportoArtificiale)
          {
            // Counts the days of the calendar month with scheduled hours that fall outside the
            // relationship dates; e.g. a start date of the 16th on a Mon–Fri schedule counts the
            // scheduled weekdays from the 1st to the 15th.
            CedolinoCorrente.MancatoLavoro = 0M;

            InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out var inizio, out var fine);
            for (DateTime currentDate = inizio; currentDate <= fine; currentDate = currentDate.AddDays(1))
            {
              var mansioneOre = Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, currentDate);
              if (mansioneOre != 0M && (currentDate < DipendenteCorrente.datainizio || currentDate > DipendenteCorrente.datafine))
              {
                CedolinoCorrente.MancatoLavoro++;
              }
            }
          }
        }
      }
    }
    #endregion Proprietà Virtuali
  }
}
