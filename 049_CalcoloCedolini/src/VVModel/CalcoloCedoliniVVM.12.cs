using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using StampaInfortuni.Model;
using StampaMalattie.Model;
using StampaMalattieEdili.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.ComponentModel;
using System;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region --- Metodi VM ---

        internal void NuovoEvento()
        {
            EventoCorrente = new Cedolinieventi();
            // The handler is attached before any field is set, so a check raised while the
            // defaults below are assigned already reaches ImponibileMalattiaMesePrecedente.
            EventoCorrente.VerificaImponibileMesePrecedente += EventoCorrente_VerificaImponibileMesePrecedente;
            EventoCorrente.IdRapportoLavoro = DipendenteCorrente.IdRapportoLavoro;
            EventoCorrente.Tipo = TipoEventoCorrente.Codice;
            EventoCorrente.swCancellabile = true;

            switch (EventoCorrente.Tipo)
            {
                case "M":
                    EventoCorrente.SottoTipo = "N";
                    switch (DipendenteCorrente.Qualifica.TipoMalattia)
                    {
                        case "O":
                            EventoCorrente.TipoRetribuzioneMalattia = "O";
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") EventoCorrente.TipoRetribuzioneMalattia = "M";
                            break;
                        case "I":
                        case "M":
                            EventoCorrente.TipoRetribuzioneMalattia = "I";
                            break;
                    }
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
                    // Packs the reference period as month*10000 + year, so month 3 of 2024 gives
                    // 32024; month 11 of 2024 gives 112024. Readers of this field must split it by
                    // dividing by 10000, not as yyyymm.
                    EventoCorrente.MeseRiferimentoIndennita = (MeseCorrente * 10000) + AnnoCorrente;
                    EventoCorrente.GiorniLavoratiIndennita = (int)DipendenteCorrente.Contratto.DivisoreGiornaliero;
                    // Construction hourly workers get no rateo in the sickness indemnity; every
                    // other case takes it from the pay tables.
                    if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O") EventoCorrente.RateiIndennita = 0;
                    else
                    {
                        EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                        // With 14 monthly payments the rateo is counted twice, so a
                        // RetribuzioneRateo of 150 gives RateiIndennita 300; with 13 or other
                        // values it stays at one rateo.
                        if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneRateo;
                    }

                    break;
                case "I":
                    EventoCorrente.SottoTipo = "N";
                    if (AttivitaCorrente.swAnticipoInfortunio == true) EventoCorrente.swAnticipato = true;
                    EventoCorrente.ImponibileIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                    // The rateo is only prefilled when the contract has more than 12 monthly
                    // payments; with 12 or fewer RateiIndennita keeps bridator default.
                    if (DipendenteCorrente.Contratto.NumeroMensilita > 12)
                        if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O") EventoCorrente.RateiIndennita = 0;
                        else
                        {
                            EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                            // With 14 payments the rateo is two monthly wages, so a
                            // RetribuzioneMensile of 1800 gives 3600.
                            if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneMensile;
                        }

                    // Holidays, leave and former public holidays are summed, skipping any that are
                    // null, so 26, 32 and null give 58 days.
                    decimal? gffpp;
                    gffpp = 0;
                    if (DipendenteCorrente.Contratto.GiorniFerie.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniFerie;
                    if (DipendenteCorrente.Contratto.GiorniPermessi.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniPermessi;
                    if (DipendenteCorrente.Contratto.GiorniExFestivita.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniExFestivita;
                    // The cast drops any fraction, so 58.5 days is stored as 58 while the amount
                    // below still uses 58.5.
                    EventoCorrente.GiorniFerieIndennita = (int)gffpp;
                    // The holiday and leave amount is left unset when the contract has no such
                    // days at all.
                    if (gffpp != 0)
                        EventoCorrente.FeriePermessiIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * gffpp;
                    break;
            case "C":
                    EventoCorrente.SottoTipo = "M";
                    EventoCorrente.swAnticipato = true;
                    EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                    if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneRateo;
                    break;
                case "P": //MATERNITA'
                case "H": //PARTO PREMATURO
                    EventoCorrente.SottoTipo = "1";
                    EventoCorrente.swPartoGemellare = false;
                    // Only maternity takes the five-day week flag, reference month and worked
                    // days; premature birth leaves them at their defaults.
                    if (eventocorrente.Tipo == "P")
                    {
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
                        EventoCorrente.MeseRiferimentoIndennita = (MeseCorrente * 10000) + AnnoCorrente;
                        EventoCorrente.GiorniLavoratiIndennita = (int)DipendenteCorrente.Contratto.DivisoreGiornaliero;
                    }
                    switch (DipendenteCorrente.Qualifica.TipoMalattia)
                    {
                        case "O":
                            EventoCorrente.TipoRetribuzioneMalattia = "O";
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") EventoCorrente.TipoRetribuzioneMalattia = "M";
                            break;
                        case "I":
                        case "M":
                            EventoCorrente.TipoRetribuzioneMalattia = "I";
                            break;
                    }
                    break;
                case "D":
                    break;
                case "S":
                    break;

            }
        }

        private void CancellaEvento()
        {
            // Nothing is deleted unless the user answers Yes; No is also the default button.
            if (MessageBox.Show("Confermi la cancellazione dell'evento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The row is removed from storage first and then from the in-memory list, so the grid
            // never shows a row that is still stored.
            provider.CancellaCedoliniEventi(CedolinoCorrente.Id, EventoCorrente.Id);
            Cedolinieventi evento = DipendenteCorrente.ListaCedolinieventi.FirstOrDefault(z => z.Id == EventoCorrente.Id);
            // The event may be absent from the list, in which case only the storage row is
            // removed.
            if (evento != null) DipendenteCorrente.ListaCedolinieventi.Remove(evento);
            OnPropertyChanged("DipendenteCorrente.ListaCedolinieventi");
            // Clearing the canvas also disables deletion, since CanCancellaEvento needs drawn
            // children.
            CanvasEventi.Children.Clear();
            EventoCorrente = null;
        }

        private bool CanCancellaEvento()
        {
            if (EventoCorrente == null) return false;
            // Deletion needs a drawn event on the canvas and an event marked deletable;
            // NuovoEvento always marks new events deletable.
            bool risultato = CanvasEventi.Children.Count != 0;
            if (risultato) risultato = EventoCorrente.swCancellabile;
            return risultato;
        }

        private void StampaEventoMalattia()
        {
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_1 = 26;
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_2 = 25;
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_3 = 30;

            ObservableCollection<StampaMalattie.Model.StampaMalattie> listastampeevento = new ObservableCollection<StampaMalattie.Model.StampaMalattie>();
            StampaMalattie.Model.StampaMalattie recordstampa = new StampaMalattie.Model.StampaMalattie();

            recordstampa.Dipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Ditta = AziendaCorrente.RagionprineVane;
            recordstampa.DataNascita = DipendenteCorrente.Anagrafica.DataNascita;
            recordstampa.swSesteGiornate = false;
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") recordstampa.swSesteGiornate = true;

            recordstampa.MeseDi = InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente);
            recordstampa.Indirizzo = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;

            // Appends the code of the municipality whose CodiceCatastale matches; the lookup
            // expects a match to exist in ListaComuni.
            if (!string.IsNullOrEmpty(DipendenteCorrente.Anagrafica.ComuneLegale)) recordstampa.Indirizzo = recordstampa.Indirizzo + " (" + RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.Anagrafica.ComuneLegale).CodiceAuto + ")";

            // The printed period starts at the later of the event start and the first day of the
            // payroll month, so an event begun on 20 March prints from 1 April in April.
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.PeriodoDa = EventoCorrente.DataInizio;
            else recordstampa.PeriodoDa = new DateTime(AnnoCorrente, MeseCorrente, 1);

            recordstampa.PeriodoA = EventoCorrente.DataFine;
            recordstampa.PeriodoRetribuzioneDa = new DateTime(AnnoCorrente, MeseCorrente, 1);
            recordstampa.PeriodoRetribuzioneA = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));

            recordstampa.InizioMalattia = EventoCorrente.DataInizio;
            int? divquotaop, divrateoop;

            switch (EventoCorrente.TipoRetribuzioneMalattia)
            {
                case "M":
                case "P":
                    divquotaop = CONST_COEFFICIENTE_CIG_INTERVALLO_1;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_2;
                    break;
                case "I":
                    divquotaop = CONST_COEFFICIENTE_CIG_INTERVALLO_3;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_3;
                    break;
                default:
                    divquotaop = null;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_2;
                    break;
            }

            // Only type O figures go into the worker columns; every other sickness type fills the
            // employee columns.
            if (DipendenteCorrente.Qualifica.TipoMalattia == "O")
            {
                recordstampa.LordaOperai = EventoCorrente.ImponibileIndennita;
                recordstampa.DivisoreQuotaOperai = divquotaop;
                recordstampa.DivisoreRateoOperai = divrateoop;
                recordstampa.RateoMensileLordoOperai = EventoCorrente.RateiIndennita;
            }
            else
            {
                recordstampa.LordaImpiegati = EventoCorrente.ImponibileIndennita;
                recordstampa.DivisoreQuotaImpiegati = divquotaop;
                recordstampa.DivisoreRateoImpiegati = divrateoop;
                recordstampa.RateoMensileLordoImpiegati = EventoCorrente.RateiIndennita;
            }
            recordstampa.Lavorate = EventoCorrente.GiorniLavoratiIndennita;
            recordstampa.FesteGodute = EventoCorrente.FestivitaIndennita;
            recordstampa.FerieGodute = EventoCorrente.GiorniFerieIndennita;
            recordstampa.Permessi = EventoCorrente.GiorniPermessiIndennita;
            recordstampa.AltreGiornate = EventoCorrente.AltriGiorniIndennita;

            DateTime dtInizioMese = new DateTime(AnnoCorrente, MeseCorrente, 01);
            DateTime dtFineMese = dtInizioMese.AddMonths(1).AddDays(-1);

            foreach (Cedolinieventicalcoli calcolo in EventoCorrente.ListaCalcoli)
            {
                // Only calculation rows starting by month end with indemnity codes 1 to 7 are
                // printed; code 7 is written into the column set for code 1, so it overwrites a
                // code 1 row.
                if ((calcolo.DataInizio <= dtFineMese) && (calcolo.CodiceIndennita > 0 && calcolo.CodiceIndennita < 8))
                {
                    int n = calcolo.CodiceIndennita.Value;
                    if (n == 7) n = 1;
                    // The column is chosen by name, so the print model must have Indennizate1 to
                    // Indennizate6 and the matching NonIndennizate, PeriodoDal, PeriodoAl and
                    // Importo properties.
                    recordstampa.GetType().GetProperty("Indennizate" + n.ToString("0")).SetValue(recordstampa, calcolo.GiorniIndennizzati, null);
                    recordstampa.GetType().GetProperty("NonIndennizate" + n.ToString("0")).SetValue(recordstampa, calcolo.GiorniNonIndennizzati, null);
                    recordstampa.GetType().GetProperty("PeriodoDal" + n.ToString("0")).SetValue(recordstampa, calcolo.DataInizio, null);
                    recordstampa.GetType().GetProperty("PeriodoAl" + n.ToString("0")).SetValue(recordstampa, calcolo.DataFine, null);
                    recordstampa.GetType().GetProperty("Importo" + n.ToString("0")).SetValue(recordstampa, calcolo.ImportoIndennita, null);
                }
            }

            string Tipo = DipendenteCorrente.Contratto.Settore.Tipo;
            // Reads the additional sickness flag of the entity with type 1215; the lookup expects
            // that entity to be present in ListaEnti.
            var tmp = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215).swCtrMalattiaAggiuntivi;
            // Sector PE with the additional flag prints 80 percent bands; every other case prints
            // 50 and 66.66 percent.
            if (Tipo == "PE" && tmp == true)
            {
                recordstampa.Perc1 = "all' 80%";
                recordstampa.Perc2 = "al 2/5 80%";
                recordstampa.Perc3 = "all' 80%";
                recordstampa.Perc4 = "al 2/5 80%";
            }
            else
            {
                recordstampa.Perc1 = "al 50%";
                recordstampa.Perc2 = "al 2/5 50%";
                recordstampa.Perc3 = "al 66.66%";
                recordstampa.Perc4 = "al 2/5 66.66%";
            }

            recordstampa.Perc5 = "all' 80%";
            recordstampa.Perc6 = "al 30%";
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new StampaMalattie.UCStampaMalattie());
            frmdiasta.ShowDialog();
        }


        private bool CanStampaEventoMalattiaEdile()
        {
            bool risultato = false;
            if (DipendenteCorrente == null || DipendenteCorrente.Contratto == null) return risultato;
            // The construction sickness statement is only offered for construction contracts with
            // type O sickness.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O") risultato = true;
            return risultato;
        }


        private void StampaEventoMalattiaEdile()
        {
            ObservableCollection<StampaMalattieEdili.Model.StampaMalattieEdili> listastampeevento = new ObservableCollection<StampaMalattieEdili.Model.StampaMalattieEdili>();
            StampaMalattieEdili.Model.StampaMalattieEdili recordstampa = new StampaMalattieEdili.Model.StampaMalattieEdili();

            recordstampa.Ditta = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Indirizzo = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;
            recordstampa.Intestazione = "DENUNCIA MALATTIA MESE DI " + InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente).ToUpper();
            recordstampa.IntestazioneModello = "PROSPETTO DI LIQUIDAZIONE ";
            if (EventoCorrente.Tipo == "M")
            {
                int? giornimalattiafinale = DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza;
                recordstampa.IntestazioneModello += "MALATTIA";
                recordstampa.Periodo1 = "dal 1° al 3° giorno (sup. 6 gg.)";
                // The second band shows the fund's minimum waiting days, or 14 when the fund sets
                // none.
                recordstampa.Periodo2 = "dal 1° al 3° giorno (sup. " + (!giornimalattiafinale.HasValue ? "14" : giornimalattiafinale.Value.ToString()) + ")";
                recordstampa.Periodo3 = "dal 4° al 20° giorno";
                recordstampa.Periodo4 = "dal 21° al 180° giorno";
                recordstampa.Periodo5 = "dal 181° al 270° giorno";

            }
            else
            {
                recordstampa.IntestazioneModello += "INFORTUNIO";
                recordstampa.Periodo1 = "dal 1° al 3° giorno";
                recordstampa.Periodo2 = "dal 4° al 90° giorno";
                recordstampa.Periodo3 = "dal 91° giorno in poi";
                recordstampa.Periodo4 = string.Empty;
                recordstampa.Periodo5 = string.Empty;
            }

            recordstampa.Lavoratore = DipendenteCorrente.Anagrafica.RagionprineVane;
            if (DipendenteCorrente.Anagrafica.DataNascita.HasValue) recordstampa.DataNascita = DipendenteCorrente.Anagrafica.DataNascita.Value;
            recordstampa.CodiceCassa = DipendenteCorrente.Rapportolavorovarianti.CodiceEnte;
            recordstampa.IndirizzoLavoratore = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.IndirizzoLavoratore += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.IndirizzoLavoratore += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;
            recordstampa.Qualifica = DipendenteCorrente.Qualifica.Descrizione;
            recordstampa.DataAssunzione = DipendenteCorrente.DataAssunzione;
            if (DipendenteCorrente.DataLicenziamento.HasValue) recordstampa.DataLicenziamento = DipendenteCorrente.DataLicenziamento.Value;
            recordstampa.MalattiaDal = EventoCorrente.DataInizio;
            if (EventoCorrente.DataFine.HasValue) recordstampa.MalattiaAl = EventoCorrente.DataFine.Value;
            Cedolinieventiedilizia calcedil = EventoCorrente.CalcoloEdilizia;
            // Copies hour bands 1 to 3 by property name, so both models must expose those suffixes
            // with int? values.
            for (int i = 1; i < 4; i++)
            {
                int? oreord = (int?)calcedil.GetType().GetProperty("OreOrdinarie" + i.ToString()).GetValue(calcedil, null);
                int? oremalattinfort = (int?)calcedil.GetType().GetProperty("OreMalattia" + i.ToString()).GetValue(calcedil, null);
                int? oreferie = (int?)calcedil.GetType().GetProperty("OreFerie" + i.ToString()).GetValue(calcedil, null);
                int? orecig = (int?)calcedil.GetType().GetProperty("OreCig" + i.ToString()).GetValue(calcedil, null);
                recordstampa.GetType().GetProperty("OreLavorate" + i.ToString()).SetValue(recordstampa, oreord, null);
                recordstampa.GetType().GetProperty("OreEventi" + i.ToString()).SetValue(recordstampa, oremalattinfort, null);
                recordstampa.GetType().GetProperty("OrePermessiFerie" + i.ToString()).SetValue(recordstampa, oreferie, null);
                recordstampa.GetType().GetProperty("OreCig" + i.ToString()).SetValue(recordstampa, orecig, null);
            }

            // Copies indemnity bands 1 to 5; a null day count or amount leaves the printed value
            // unset.
            for (int i = 1; i < 6; i++)
            {
                int? giorniind = (int?)calcedil.GetType().GetProperty("GiorniCoefficiente" + i.ToString()).GetValue(calcedil, null);
                decimal? importoind = null;
                // The amount is tested before the cast so a null read keeps importoind null.
                if (calcedil.GetType().GetProperty("ImportoCoefficiente" + i.ToString()).GetValue(calcedil, null) != null) importoind = (decimal?)calcedil.GetType().GetProperty("ImportoCoefficiente" + i.ToString()).GetValue(calcedil, null);
                if (giorniind.HasValue) recordstampa.GetType().GetProperty("Giorni" + i.ToString()).SetValue(recordstampa, giorniind, null);
                if (importoind.HasValue) recordstampa.GetType().GetProperty("Importo" + i.ToString()).SetValue(recordstampa, importoind, null);
            }

            DateTime datafine;
            // An open-ended event is counted up to the last day of the payroll month.
            if (!recordstampa.MalattiaAl.HasValue) datafine = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
            else datafine = recordstampa.MalattiaAl.Value;
            // The count excludes the start day, so 3 to 10 March gives 7 days.
            recordstampa.GiorniComplessivi = datafine.Subtract(recordstampa.MalattiaDal).Days;
            recordstampa.GiorniDaDetrarre = calcedil.GiorniNonIndennizzati;
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new StampaMalattieEdili.UCStampaMalattieEdili());
            frmdiasta.ShowDialog();
        }

        private void StampaEventoInfortunio()
        {
            ObservableCollection<StampaInfortuni.Model.StampaInfortuni> listastampeevento = new ObservableCollection<StampaInfortuni.Model.StampaInfortuni>();
            StampaInfortuni.Model.StampaInfortuni recordstampa = new StampaInfortuni.Model.StampaInfortuni();

            recordstampa.Dipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Ditta = AziendaCorrente.RagionprineVane;
            recordstampa.MeseErogazione = InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente);
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.PeriodoDal = EventoCorrente.DataInizio;
            else recordstampa.PeriodoDal = new DateTime(AnnoCorrente, MeseCorrente, 1);
            recordstampa.PeriodoAl = EventoCorrente.DataFine;
            if (EventoCorrente.SottoTipo == "R") recordstampa.TipoInfortunio = "RICADUTA";
            else recordstampa.TipoInfortunio = "NORMALE";
            recordstampa.GiorniPrecedenti = EventoCorrente.GiorniPrecedenti;
            recordstampa.RetribuzioneMensile = EventoCorrente.ImponibileIndennita;
            recordstampa.RateiIndennita = EventoCorrente.RateiIndennita;
            recordstampa.FeriePermessiIndennita = EventoCorrente.FeriePermessiIndennita;
            recordstampa.AltriCompensiIndennita = EventoCorrente.AltriCompensiIndennita;
            recordstampa.AltriGiorniIndennita = EventoCorrente.AltriGiorniIndennita;
            // The calculation window is the event clipped to the payroll month on both ends; an
            // open end or one after month end uses the last day of the month.
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.DataInizioCalcolo = EventoCorrente.DataInizio;
            else recordstampa.DataInizioCalcolo = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (EventoCorrente.DataFine.HasValue && EventoCorrente.DataFine < new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente))) recordstampa.DataFineCalcolo = EventoCorrente.DataFine.Value;
            else recordstampa.DataFineCalcolo = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
            foreach (Cedolinieventicalcoli calcolo in EventoCorrente.ListaCalcoli)
            {
                switch (calcolo.CodiceIndennita)
                {
                    // Indemnity code 80 fills band 1 and code 81 fills band 4.
                    case 80:
                        recordstampa.Importo1 = calcolo.ImportoIndennita;
                        recordstampa.Giorni1 = calcolo.GiorniIndennizzati;
                        break;
                    case 81:
                        recordstampa.Importo4 = calcolo.ImportoIndennita;
                        recordstampa.Giorni4 = calcolo.GiorniIndennizzati;
                        break;
                }
                // The integration code is checked apart from the indemnity code, so one row can
                // fill both an indemnity band and an integration band; 66 also overwrites band 2
                // amount and days.
                switch (calcolo.CodiceIntegrazione)
                {
                    case 66:
                        recordstampa.Importo2 = calcolo.ImportoIndennita;
                        recordstampa.Giorni2 = calcolo.GiorniIndennizzati;
                        recordstampa.Assenza2 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione2 = calcolo.ImportoIntegrazione;
                        break;
                    case 67:
                        recordstampa.Assenza3 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione3 = calcolo.ImportoIntegrazione;
                        break;
                    case 68:
                        recordstampa.Assenza5 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione5 = calcolo.ImportoIntegrazione;
                        break;
                }
            }
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new StampaInfortuni.UCStampaInfortuni());
            frmdiasta.ShowDialog();
        }


        #endregion

        #region --- Metodi del program ---

        /// <summary>
        /// Called by the event whenever it needs the previous month's taxable base; the handler is
        /// attached in NuovoEvento.
        /// </summary>
        public void EventoCorrente_VerificaImponibileMesePrecedente(object sender, EventArgs e)
        {
            ImponibileMalattiaMesePrecedente();

        }

        #endregion
    }
}
