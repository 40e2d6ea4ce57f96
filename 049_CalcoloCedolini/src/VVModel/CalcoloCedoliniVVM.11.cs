using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        #region DatiStorici
        /// <summary>
        /// Sums one field over the given pay slips by reading it by name through reflection. Null
        /// values are skipped, and a property name missing from the type throws.
        /// </summary>
        private decimal DatoStorico(ObservableCollection<Cedolini> storicocedolini, string nomecampo)
        {
            decimal dato = 0;
            foreach (var cedolino in storicocedolini)
            {
                switch (nomecampo)
                {
                    // This property holds an int, so it is unboxed as int before widening to
                    // decimal; a direct decimal cast would throw.
                    case "GiorniDetrazioni":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)(int)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "GiorniLavorati":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "GiorniRetribuiti":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "DetrazioneTfr":
                        var tfr = cedolino.DatiTfr;
                        if (tfr != null)
                            if (tfr.GetType().GetProperty("Detrazione").GetValue(tfr) != null)
                                dato += (decimal)tfr.GetType().GetProperty("Detrazione").GetValue(tfr);
                        break;
                    // Only pay slips for collaborators contribute their social-security taxable
                    // amount.
                    case "ImponibileCollaborazione":
                        if (cedolino.swCollaboratore) dato += FunzioniNumeriche.ToDecimal(cedolino.Piede.ImponibilprineVane);
                        break;
                    case "CoefficientePermessi":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "CoefficienteFerie":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "OreCig":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    // Adds the fiscal taxable amount only for pay-slip types T and P.
                    case "ImponibileFiscaleNoBonus":
                        var piede = cedolino.Piede;
                        if ((cedolino.TipoPaghe == "T" || cedolino.TipoPaghe == "P") && piede.GetType().GetProperty("ImponibileFiscale").GetValue(piede) != null)
                            dato += (decimal)piede.GetType().GetProperty("ImponibileFiscale").GetValue(piede);
                        break;
                    // Any other name is looked up on the pay slip footer (Piede).
                    default:
                        piede = cedolino.Piede;
                        if (piede.GetType().GetProperty(nomecampo).GetValue(piede) != null)
                            dato += (decimal)piede.GetType().GetProperty(nomecampo).GetValue(piede);
                        break;
                }
            }
            return dato;
        }

        /// <summary>
        /// Sums a field across the body entries of every pay slip in the history, filtered by type.
        /// An idente of 0 matches every body.
        /// </summary>
        private decimal DatoStoricoEnti(string tipo, int idente, string nomecampo)
        {
            var enti = new ObservableCollection<Cedolinienti>();
            decimal dato = 0;
            foreach (var cedolino in StoricoCedolini)
            {
                enti = new ObservableCollection<Cedolinienti>(enti.Concat(cedolino.Enti));
            }

            foreach (var ente in enti)
            {
                if (ente.Tipo == tipo)
                {
                    if (idente == 0 || ente.IdEnte == idente)
                    {
                        if (ente.GetType().GetProperty(nomecampo).GetValue(ente) != null)
                            dato += (decimal)ente.GetType().GetProperty(nomecampo).GetValue(ente);
                    }
                }
            }
            return dato;
        }

        /// <summary>
        /// Sums a field over the employee's previous employment relationships.
        /// </summary>
        private decimal DatoRapportiPrecedenti(string nomecampo)
        {
            decimal dato = 0;
            foreach (var rapporto in DipendenteCorrente.ListaRapportiprecedenti)
            {
                switch (nomecampo)
                {
                    // These fields hold ints and must be unboxed as int before conversion to
                    // decimal.
                    case "GiorniDetrazioni":
                    case "GiorniDetrazioniSecondoSemestre":
                    case "ImponibilprineVane":
                    case "ImponibileIvsAggiuntivo":
                        if (rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto) != null)
                            dato += (decimal)(int)rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto);
                        break;
                    default:
                        if (rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto) != null)
                            dato += (decimal)rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto);
                        break;
                }
            }
            return dato;
        }
        #endregion

        #region attiva focus
        /// <summary>
        /// Resolves the event type from the current event's code, then rebuilds the entry panel for
        /// it.
        /// </summary>
        internal void AttivaControlloEvento()
        {
            TipoEventoCorrente = ListaEventiCedolino.FirstOrDefault(x => x.Codice == EventoCorrente.Tipo);
            VediPageEvento();
        }

        /// <summary>
        /// The canvas is cleared first so only one event panel is shown. An unknown code adds an
        /// empty UserControl, and a null TipoEventoCorrente throws.
        /// </summary>
        public void VediPageEvento()
        {
            CanvasEventi.Children.Clear();
            UserControl eventocedolino = new UserControl();

            switch (TipoEventoCorrente.Codice)
            {
                case "M":
                    eventocedolino = new UCCalcoloCedoliniMalattia(this);
                    AttivaFocusMalattia();
                    break;
                case "I":
                    eventocedolino = new UCCalcoloCedoliniInfortunio(this);
                    AttivaFocusInfortunio();
                    break;
                case "C":
                    eventocedolino = new UCCalcoloCedoliniCig(this);
                    AttivaFocusCig();
                    break;
                case "P":
                    eventocedolino = new UCCalcoloCedoliniCongedoParentale(this);
                    AttivaFocusCongedoParentale();
                    break;
                case "H":
                    eventocedolino = new UCCalcoloCedoliniPermessoHandicap(this);
                    AttivaFocusPermessoHandicap();
                    break;
                // These event types have no focus setup of their own.
                case "D":
                    eventocedolino = new UCCalcoloCedoliniDonazioneSangue(this);
                    break;
                case "S":
                    eventocedolino = new UCCalcoloCedoliniCongedoMatrimoniale(this);
                    break;
                case "V":
                    eventocedolino = new UCCalcoloCedoliniCongedoVittime(this);
                    break;
            }
            CanvasEventi.Children.Add(eventocedolino);
        }

        internal void AttivaFocusMalattia()
        {
            if (EventoCorrente == null) return;
            VisibilitaPUC = Visibility.Collapsed;
            // Previous-days entry is enabled for relapse and for the V6 to V8 subtypes, which also
            // show the PUC section.
            if (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R" || EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8") FocusGiorniPrecedenti = true; else FocusGiorniPrecedenti = false;
            if (EventoCorrente.SottoTipo == "M") FocusDataParto = true; else FocusDataParto = false;
            if (EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8") VisibilitaPUC = Visibility.Visible;

            // The sixth-day calculation is enabled only for a five-day weekly schedule, and the
            // totals are recomputed after this change.
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
            EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusInfortunio()
        {
            if (EventoCorrente == null) return;
            if (EventoCorrente.SottoTipo == "R") FocusGiorniPrecedenti = true; else FocusGiorniPrecedenti = false;
            EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusCig()
        {
            if (EventoCorrente == null) return;
            // Average-pay entry applies only to subtype C when the event is flagged as preceding
            // the decree.
            if (EventoCorrente.SottoTipo == "C" && EventoCorrente.swAnteDlgs1482015 == true) FocusRetribuzioneMedia = true; else FocusRetribuzioneMedia = false;
        }

        internal void AttivaFocusCongedoParentale()
        {
            if (EventoCorrente == null) return;
            if (EventoCorrente.SottoTipo == "5" || EventoCorrente.SottoTipo == "8") FocusOreIndennita = true; else FocusOreIndennita = false;
            // This switch sets FocusOreIndennita for every subtype, so bridator result is the one that
            // holds.
            switch (EventoCorrente.SottoTipo)
            {
                case "5": case "8": case "14": case "16": case "18": case "24": case "26": case "28":
                    FocusOreIndennita = true;
                    break;
                default:
                    FocusOreIndennita = false;
                    break;
            }
            // These subtypes mark the leave as unpaid; all others reset the flag.
            switch (EventoCorrente.SottoTipo)
            {
                case "3": case "4": case "5": case "13": case "18": case "19": case "20": case "21":
                    EventoCorrente.swNonRetribuito = true;
                    break;
                default:
                    EventoCorrente.swNonRetribuito = false;
                    break;
            }
            if (EventoCorrente.Tipo == "P" && EventoCorrente.SottoTipo == "9") EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusPermessoHandicap()
        {
            if (EventoCorrente == null) return;
            switch (EventoCorrente.SottoTipo)
            {
                case "2": case "4": case "9": case "11": case "12": case "13": case "17": case "18":
                    FocusOreIndennita = true;
                    break;
                default:
                    FocusOreIndennita = false;
                    break;
            }
            // Disability leave is always treated as paid.
            EventoCorrente.swNonRetribuito = false;
        }
        #endregion
        #region ImponibileMalattia
        public void ImponibileMalattiaMesePrecedente()
        {
            // Runs only when the event has a start date and no indemnity base yet, so a base
            // already entered or computed is never overwritten.
            if (EventoCorrente.DataInizio.IsNullOrZero() || !EventoCorrente.ImponibileIndennita.IsNullOrZero()) return;

            int anno;
            int mese;
            switch (EventoCorrente.Tipo)
            {
                case "M":
                case "V":
                case "P":
                    anno = EventoCorrente.DataInizio.Year;
                    mese = EventoCorrente.DataInizio.Month;
                    if (mese == 1)
                    {
                        anno -= 1;
                        mese = 12;
                    }
                    else mese -= 1;
                    break;
                // Injury takes bridator base from the minimum pay tables rather than from the previous
                // month and returns before the working-day count below.
                case "I":
                    if (AttivitaCorrente.swAnticipoInfortunio == true) EventoCorrente.swAnticipato = true;

                    EventoCorrente.ImponibileIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                    // Accruals apply only with more than 12 monthly payments: one extra month's
                    // pay, or two when there are 14.
                    if (DipendenteCorrente.Contratto.NumeroMensilita > 12)
                        if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                        {
                            EventoCorrente.RateiIndennita = 0;
                        }
                        else
                        {
                            EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                            if (DipendenteCorrente.Contratto.NumeroMensilita == 14)
                                EventoCorrente.RateiIndennita += DipendenteCorrente.Minimi.RetribuzioneMensile;
                        }

                    // Holiday, leave and former-holiday days are added up, with missing values
                    // counted as zero. For example, 26 + 4 + 4 gives 34 days, and the holiday
                    // amount is then 34 times the daily pay.
                    decimal? giornifpi = 0;
                    if (DipendenteCorrente.Contratto.GiorniFerie.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniFerie;
                    if (DipendenteCorrente.Contratto.GiorniPermessi.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniPermessi;
                    if (DipendenteCorrente.Contratto.GiorniExFestivita.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniExFestivita;
                    EventoCorrente.GiorniFerieIndennita = (int)giornifpi.Value;
                    if (giornifpi != 0)
                        EventoCorrente.FeriePermessiIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * giornifpi;
                    return;
                default:
                    return;
            }
            // Packs year and month as yyyymm to match Cedolini.MeseCompetenza; a start in January
            // has already rolled back to December of the previous year, so that case gives
            // anno*100+12.
            int mesecompetenza = (anno * 100) + mese;
            decimal? imponibilepp = null;
            // The current year's pay slips are already loaded in StoricoCedolini; earlier years
            // are read through the provider.
            if (anno == AnnoCorrente)
            {
                foreach (var cedolino in StoricoCedolini.Where(z => z.MeseCompetenza == mesecompetenza))
                {
                    if (!cedolino.Piede.ImponibileMalattia.IsNullOrZero()) imponibilepp = imponibilepp.AggiungiValore(cedolino.Piede.ImponibileMalattia);
                }
            }
            else
            {
                imponibilepp = provider.CaricaImponibileMalattiaMesePrecedente(DipendenteCorrente.IdRapportoLavoro, mesecompetenza);
            }

            // With no sickness base in the previous month, the monthly minimum pay is used and the
            // previous month's days are not loaded.
            if (imponibilepp.IsNullOrZero()) imponibilepp = DipendenteCorrente.Minimi.RetribuzioneMensile;
            else
            {
                provider.CaricaGiornixMalattiaMesePrecedente(DipendenteCorrente.IdRapportoLavoro, mesecompetenza, EventoCorrente);
                // For this contract and qualification combination, the holiday and leave days just
                // loaded from the previous month are cleared.
                if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
                {
                    EventoCorrente.GiorniFerieIndennita = null;
                    EventoCorrente.GiorniPermessiIndennita = null;
                }
            }

            EventoCorrente.ImponibileIndennita = imponibilepp;

            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
            {
                EventoCorrente.RateiIndennita = 0;
            }
            else
            {
                EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita += DipendenteCorrente.Minimi.RetribuzioneRateo;
            }

            switch (DipendenteCorrente.Qualifica.TipoMalattia)
            {
                case "O":
                    EventoCorrente.TipoRetribuzioneMalattia = "O";
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                        EventoCorrente.TipoRetribuzioneMalattia = "M";
                    break;
                case "I":
                case "M":
                    EventoCorrente.TipoRetribuzioneMalattia = "I";
                    break;
            }

            // This reference month is encoded month-first, MeseCorrente*10000+AnnoCorrente, so
            // month 3 of year 2030 gives 32030, unlike the yyyymm form of mesecompetenza.
            EventoCorrente.MeseRiferimentoIndennita = MeseCorrente * 10000 + AnnoCorrente;

            InfoGlobali.DateMese(mese, anno, out DateTime inizio, out DateTime fine);
            EventoCorrente.OreLavorabiliMP = 0;
            EventoCorrente.GiorniLavorabiliMP = 0;
            EventoCorrente.OreLavorabiliMedieMP = 0;

            // A dismissal date, when present, takes precedence over the end date stored on the
            // variation.
            DateTime? finerapporto = DipendenteCorrente.Rapportolavorovarianti.DataFine;
            if (!DipendenteCorrente.DataLicenziamento.IsNullOrZero()) finerapporto = DipendenteCorrente.DataLicenziamento;

            // The count starts at the later of the month start and the variation's effective date.
            // When the variation starts after the month begins, the hiring date is used instead,
            // clamped to the month start.
            DateTime iniziocalcolo;
            if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > inizio)
                iniziocalcolo = DipendenteCorrente.RapportoLavoro.DataAssunzione <inizio ? inizio : DipendenteCorrente.RapportoLavoro.DataAssunzione;
            else iniziocalcolo = DipendenteCorrente.Rapportolavorovarianti.Decorrenza < inizio ? inizio : DipendenteCorrente.Rapportolavorovarianti.Decorrenza;

            // The count stops at the earlier of the relationship end and the month end.
            DateTime finecalcolo = finerapporto.HasValue && finerapporto < fine ? finerapporto.Value : fine;
            for (DateTime datacalcolo = iniziocalcolo; datacalcolo <= finecalcolo; datacalcolo = datacalcolo.AddDays(1))
            {
                decimal oregiorno = Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, datacalcolo);
                // Only days with scheduled hours count as workable days.
                if (oregiorno != 0)
                {
                    EventoCorrente.OreLavorabiliMP += oregiorno;
                    EventoCorrente.GiorniLavorabiliMP += 1;
                }
            }
            // Guarded so the average is computed only when there are workable hours. For example,
            // 168 hours over 21 days gives an average of 8.
            if (!EventoCorrente.OreLavorabiliMP.IsNullOrZero())
            {
                EventoCorrente.OreLavorabiliMedieMP = EventoCorrente.OreLavorabiliMP / (decimal?)EventoCorrente.GiorniLavorabiliMP;
            }
        }
        #endregion
    }
}
