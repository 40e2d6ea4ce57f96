using Controlli;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using GestioneAnagrafica.Model;
using LibreriaPaghe;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using Presenze.Model;

namespace CalcoloCedolini.VVModel
{
	public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
	{
    /// <summary>
    /// Prepares the current payslip for entry: warnings first (the user can cancel only on the
    /// first two), then employee data, histories and day counts, then the opening screen. The
    /// agricultural fixed-term branch returns early, skipping the termination check, the counters
    /// and the default screen at the end.
    /// </summary>
    private void VisualizzaCalcoloCedolino()
    {
      // A No answer leaves the method before anything is loaded or flagged, so the payslip stays
      // as it was.
      if (CedolinoCorrente.swConsolidato == true)
      {
        if (MessageBox.Show("Attenzione cedolino già consolidato. Confermi la modifica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
          return;
      }
      // The permanence warning applies only to these contribution types and only when a number of
      // months is set.
      if (DipendenteCorrente.Qualifica != null && !DipendenteCorrente.Qualifica.MesiPermanenza.IsNullOrZero() &&
         (DipendenteCorrente.Qualifica.TipoContribuzione == "59" || DipendenteCorrente.Qualifica.TipoContribuzione == "58" || 
         DipendenteCorrente.Qualifica.TipoContribuzione == "74" || DipendenteCorrente.Qualifica.TipoContribuzione == "75" ||
         DipendenteCorrente.Qualifica.TipoContribuzione == "76"))
      {
        // Last day of the permanence period, for example hired 15 March with 6 months gives 14
        // September.
        DateTime dtScadenza = DipendenteCorrente.DataAssunzione.AddMonths((int)DipendenteCorrente.Qualifica.MesiPermanenza).AddDays(-1);
        InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime dtPrimo, out DateTime dtUltimo);
        // The warning fires only once the period ended before the month being processed started,
        // not when it ends inside it.
        if (dtScadenza < dtPrimo)
          if (MessageBox.Show("Attenzione! Scadenza permanenza nella qualifica. Confermi il cedolino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            return;
      }
      // Set before any data loading, so it is already true even if a later step throws.
      swCedolinoCalcolato = true;
      if (TipoElaborazione == "N")
      {
        // Changes page when the management screen is already on top, otherwise pushes it, so the
        // screen is not stacked twice.
        if (ListaUC.Peek().GetType() == typeof(UCCalcoloCedoliniGestione))
          InfoPage.CambiaPage<UCCalcoloCedoliniGestione>(ListaUC, this);
        else
          InfoPage.VediPage<UCCalcoloCedoliniGestione>(ListaUC, this);
        CreaPannello();
      }
      // Loads with the current variant; it may be reloaded below if ControlloScatti returns a
      // different one.
      provider.CaricaDatiDipendente(CedolinitipiCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      TipoEventoCorrente = null;
      EventoCorrente = null;
      if (!DipendenteCorrente.RapportoLavoro.DataScadenzaANF43.IsNullOrZero())
      {
        DateTime dtScadenzaANF43 = (DateTime)DipendenteCorrente.RapportoLavoro.DataScadenzaANF43;
        if (dtScadenzaANF43.Month == MeseCorrente && dtScadenzaANF43.Year == AnnoCorrente)
          System.Windows.MessageBox.Show("Attenzione! Autorizzazione ANF/43 in scadenza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
      }
      if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && (!DipendenteCorrente.RapportoLavoro.NumeroRinnovo.IsNullOrZero() ||
        !string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali)))
        System.Windows.MessageBox.Show("Attenzione! Dipendente con rapporto a tempo Indeterminato e presenza di numero rinnovi e/o codice stagionale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

      // A non-zero result is the id of the variant to switch to. The lists are cleared before
      // reloading so rows of the old variant are not mixed with the new ones.
      int IdVariante = ControlloScatti();
      if (IdVariante != 0)
      {
        // First throws if no employee in the list has the old variant id. The update also keeps
        // the list entry in step with the current employee and payslip.
        Dipendenti dip = ListaDipendenti.First(z =>  z.IdRapportolavoroVarianti == DipendenteCorrente.IdRapportolavoroVarianti);
        dip.IdRapportolavoroVarianti = IdVariante;
        DipendenteCorrente.IdRapportolavoroVarianti = IdVariante;
        CedolinoCorrente.IdRapportoLavoroVarianti = IdVariante;
        DipendenteCorrente.ListaCedolinieventi.Clear();
        DipendenteCorrente.ListaRatei.Clear();
        DipendenteCorrente.ListaEnti.Clear();
        DipendenteCorrente.Struttura.Clear();
        DipendenteCorrente.Contratto.ListaMaggiorazioni.Clear();
        if (DipendenteCorrente.Contratto.ProfiloIntegrazione != null && DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili != null)
          DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili.Clear();
        provider.CaricaDatiDipendente(CedolinitipiCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      }
      provider.CaricaVocipaga(DipendenteCorrente);
      // With no TFR percentage the history is read for the employee; otherwise it is read by the
      // deceased person's tax code and company.
      if (DipendenteCorrente.RapportoLavoro.PercentualeTFR.IsNullOrZero())
      {
        StoricoCedolini = provider.CaricaStoricoCedolini(AnnoCorrente, MeseCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      }
      else
      {
        StoricoCedolini = provider.CaricaStoricoCedolini(AnnoCorrente, MeseCorrente, DipendenteCorrente.RapportoLavoro.CodiceFiscaleDecuius, DipendenteCorrente.RapportoLavoro.IdAzienda, CedolinoCorrente.Id);
      }
      // The certification month is stored as year * 100 + month, for example 202403 gives year
      // 2024 and month 3. When it differs from the current period, the tax history is read for the
      // certification period.
      if (CedolinoCorrente.MeseCertificazione == annocorrente * 100 + MeseCorrente)
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCorrente, MeseCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      else
      {
        int AnnoCert = CedolinitipiCorrente.MeseCertificazione / 100;
        int MeseCert = CedolinoCorrente.MeseCertificazione % 100;
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCert, MeseCert, DipendenteCorrente, CedolinoCorrente.Id);
      }
      // For type D payslips the tax history is always read again for the certification period,
      // replacing the one loaded just above.
      if (CedolinitipiCorrente.Tipo == "D")
      {
        int AnnoCert = CedolinitipiCorrente.MeseCertificazione / 100;
        int MeseCert = cedolinocorrente.MeseCertificazione % 100;
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCert, MeseCert, DipendenteCorrente, CedolinoCorrente.Id);
      }
      // Must follow the history loading and precede ImpostaDatiDipendente and CaricaDatiCedolino,
      // which run on the data loaded so far.
      DatiVigenti = new DatiVariabili(AnnoCorrente, MeseCorrente);
      ImpostaDatiDipendente();
      provider.CaricaDatiCedolino(CedolinoCorrente, DipendenteCorrente);
      if (TipoElaborazione == "N" && CedolinitipiCorrente.Tipo == "O")
      {
        // A new payslip for a part-time employee with a part-time type set and other than P opens
        // on the indicators first.
        if (CedolinoCorrente.Id == 0 && !DipendenteCorrente.Rapportolavorovarianti.OrePartTime.IsNullOrZero())
        {
          if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
          {
            Pannello.BottoneAttivo = "Indicatori";
            RichiamoIndicatori();
          }
        }
      }
      if (TipoElaborazione == "C")
      {
        if (CedolinitipiCorrente.Tipo == "O" && !DipendenteCorrente.EntePrevidenziale.DACida.IsNullOrZero())
        {
          // Deduction days are 1.2 times the days worked, rounded, for example 20 gives 24. This
          // is kept when times were edited by hand.
          if (CedolinoCorrente.swTempiModificati != true)
            CedolinoCorrente.GiorniDetrazioni = (int)Math.Round((decimal)CedolinoCorrente.GiorniLavorati * 12 / 10, 0);
          DipendenteCorrente.Buffer[37] = (decimal)CedolinoCorrente.GiorniLavorati;
          DipendenteCorrente.Buffer[42] = (decimal)CedolinoCorrente.GiorniRetribuiti;
          // Slot 109 holds the retributed days from the history plus the current ones. Slots 37,
          // 42 and 109 are read by CalcolaVoce, which runs next for every item.
          DipendenteCorrente.Buffer[109] = DatoStorico(StoricoCedolini, "GiorniRetribuiti");
          if (!CedolinoCorrente.GiorniRetribuiti.IsNullOrZero())
            DipendenteCorrente.Buffer[109] += (decimal)CedolinoCorrente.GiorniRetribuiti;
        }
        foreach (Cedolinicorpo corpo in CedolinoCorrente.Vocicorpo)
          CalcolaVoce(corpo);
      }
      ListaVocicorpoManuali = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(x => x.Tipo == "M").OrderBy(o => o.Ordine));
      ListaVocicorpoCollegate = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(x => x.Tipo == "C").OrderBy(o => o.Id));
      ListaPresenzeCedolino = new ObservableCollection<Presenze.Model.Presenze>();
      // The orders button is removed only when the activity has no building fund entity and the
      // company has no orders.
      if (AttivitaCorrente.ListaEnti.Where(x => x.IdCasseEdili != null).Count() == 0 && provider.GetCommesseCoobbligato(AziendaCorrente.Id).Count() == 0 && Pannello !=null)
        if (TipoElaborazione == "N")
          Pannello.EliminaBottone("Commesse");
      DipendenteCorrente.swPresenze = true;
      DipendenteCorrente.swAgricoloOTD = false;
      AgricoliOTD = System.Windows.Visibility.Collapsed;
      CalendarioSfasato = System.Windows.Visibility.Collapsed;
      CedoliniDomestici = System.Windows.Visibility.Collapsed;
      if (CedolinitipiCorrente.swCalendarioSfasato == true)
        CalendarioSfasato = System.Windows.Visibility.Visible;
      // Mensile con ditta con Partita Agricola
      if (string.IsNullOrEmpty(AttivitaCorrente.TipoPaghe))
      {
        if (DipendenteCorrente.EntePrevidenziale != null && !DipendenteCorrente.EntePrevidenziale.DACida.IsNullOrZero())
        {
          if (TipoElaborazione == "N")
            Pannello.AggiungiBottone("Giorni DMAG", new Action(RichiamoCedoliniDmag), 100);
          if (CedolinitipiCorrente.Tipo == "O")
          {
            // Days worked are set only when not already present: first from the DMAG days,
            // otherwise from the month's agricultural property of the variant, found by name.
            // GetProperty returns null, and GetValue then throws, if no property with that month's
            // name exists.
            if (!CedolinoCorrente.GiorniLavorati.HasValue)
            {
              if (!DipendenteCorrente.FAgricoliGiorniDmag.IsNullOrZero())
              {
                CedolinoCorrente.GiorniLavorati = (int)DipendenteCorrente.FAgricoliGiorniDmag;
                CalcolaVociCollegateAgricoli();
              }
              else
              {
                if (DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null) != null)
                {
                  CedolinoCorrente.GiorniLavorati = (int)DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null);
                  CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
                  CalcolaVociCollegateAgricoli();
                }
              }
            }
            // Shows the expected agricultural days as text, for example "G - 22", from the same
            // two sources in the same order.
            if (!DipendenteCorrente.FAgricoliGiorniDmag.IsNullOrZero())
            {
              this.CedolinoCorrente.GiornateAgricolePreviste = "G - " + DipendenteCorrente.FAgricoliGiorniDmag;
            }
            else
              if (DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null) != null)
            {
              int Giornate = (int)DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null);
              this.CedolinoCorrente.GiornateAgricolePreviste = "G - " + Giornate;
            }
          }
          // A planned end date marks a fixed-term agricultural worker. These workers do not reach
          // the termination check, counters and default screen below.
          if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null && DipendenteCorrente.RapportoLavoro.DataTerminePrevista != DateTime.MinValue)
          {
            DipendenteCorrente.swAgricoloOTD = true;
            // OTD Agricolo
            if (DipendenteCorrente.EntePrevidenziale.DATipoRegistro != "O" || InfoGlobali.LicenzaUso == "311")
            {
              AgricoliOTD = System.Windows.Visibility.Visible;
              if (Pannello != null && TipoElaborazione == "N")
                Pannello.EliminaBottone("Presenze");
              DipendenteCorrente.swPresenze = false;
              if (TipoElaborazione == "N")
              {
                Pannello.BottoneAttivo = "VociAggiuntive";
                RichiamoVociAggiuntive();
              }
            }
            else
            {
              // Attendance is switched off once the dismissal date falls before the first day of
              // the processed month.
              if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero() &&
                  DipendenteCorrente.RapportoLavoro.DataLicenziamento < new DateTime(AnnoCorrente, MeseCorrente, 1))
              {
                if (TipoElaborazione == "N")
                  Pannello.DisabilitaBottone("Presenze");
                DipendenteCorrente.swPresenze = false;
              }
              else
              {
                if (TipoElaborazione == "N")
                {
                  Pannello.BottoneAttivo = "Presenze";
                  RichiamoPresenze();
                }
              }
            }
            return;
          }
        }
      }
      // Collaboratori
      if (AttivitaCorrente.TipoPaghe == "P")
      {
        if (TipoElaborazione == "N")
          Pannello.DisabilitaBottone("Tfr");
        DipendenteCorrente.swPresenze = false;
        // Always true here; kept as the enclosing check repeated.
        if (AttivitaCorrente.TipoPaghe == "P")
        {
          // Compensation period defaults to the month for M and to the calendar year for A, only
          // when both dates are empty, so a period already entered is kept.
          if (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori == "M")
          {
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime dtPrimo, out DateTime dtUltimo);
            if (CedolinoCorrente.DataInizioCompenso == null && CedolinoCorrente.DataFineCompenso == null)
            {
              CedolinoCorrente.DataInizioCompenso = dtPrimo;
              CedolinoCorrente.DataFineCompenso = dtUltimo;
            }
          }
          if (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori == "A")
          {
            if (CedolinoCorrente.DataInizioCompenso == null && CedolinoCorrente.DataFineCompenso == null)
            {
              CedolinoCorrente.DataInizioCompenso = new DateTime(AnnoCorrente, 1, 1);
              CedolinoCorrente.DataFineCompenso = new DateTime(AnnoCorrente, 12, 31);
            }
          }
        }
      }
      if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero() &&
          DipendenteCorrente.RapportoLavoro.DataLicenziamento < new DateTime(AnnoCorrente, MeseCorrente, 1))
      {
        if (TipoElaborazione == "N")
          Pannello.DisabilitaBottone("Presenze");
        DipendenteCorrente.swPresenze = false;
      }
      // Runs after all day counts above are set.
      AggiornaContatori();
      if (TipoElaborazione == "N")
      {
        if (CedolinitipiCorrente.Tipo == "O")
        {
          Pannello.BottoneAttivo = "Eventi";
          RichiamoEventi();
        }
        else
        {
          Pannello.BottoneAttivo = "VociAggiuntive";
          RichiamoVociAggiuntive();
        }
      }
    }
  }
}
