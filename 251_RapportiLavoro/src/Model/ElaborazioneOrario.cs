/*
 * Holds two bindable configuration records. Gprapportilavoro ties one IdRapportiLavoro to an
 * optional time code, an optional shift with its start date and row, and a set of nullable flags.
 * Dgpresenze holds nullable integer codes, TimeSpan thresholds and export settings, and can be
 * tied to a relationship through its own nullable IdRapportiLavoro. Gprapportilavoro also holds
 * IdDGPresenze, a nullable id named after Dgpresenze. The two types share no state in code; the
 * links are plain ids that the caller has to keep consistent. Every setter writes its field and
 * then calls the inherited OnPropertyChanged with the property name, with no check or conversion.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// IdRapportiLavoro is a plain int, so every row carries a value, 0 when unset. Every other
    /// link in this class is nullable.
    /// </summary>
    public class Gprapportilavoro : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        private int idrapportilavoro;
        public int IdRapportiLavoro
        {
            get { return this.idrapportilavoro; }
            set { this.idrapportilavoro = value; this.OnPropertyChanged("IdRapportiLavoro"); }
        }

        /// <summary>
        /// Nullable, so "no time code" is stored as null rather than as the 0 a plain int would
        /// default to.
        /// </summary>
        private int? idgpcodiciorario;
        public int? IdGPCodiciOrario
        {
            get { return this.idgpcodiciorario; }
            set { this.idgpcodiciorario = value; this.OnPropertyChanged("IdGPCodiciOrario"); }
        }

        /// <summary>
        /// IdGPTurni, TurnoDataInizio and TurnoRigo are each nullable and set independently;
        /// nothing here forces them to be all set or all null.
        /// </summary>
        private int? idgpturni = null;
        public int? IdGPTurni
        {
            get { return this.idgpturni; }
            set { this.idgpturni = value; this.OnPropertyChanged("IdGPTurni"); }
        }

        private DateTime? turnodatainizio = null;
        public DateTime? TurnoDataInizio
        {
            get { return this.turnodatainizio; }
            set { this.turnodatainizio = value; this.OnPropertyChanged("TurnoDataInizio"); }
        }

        private byte? turnorigo = null;
        /// <summary>
        /// CifreIntere(2) gives TurnoRigo two integer digits, narrower than the 0–255 a byte can
        /// hold.
        /// </summary>
        [CifreIntere(2)]
        public byte? TurnoRigo
        {
            get { return this.turnorigo; }
            set { this.turnorigo = value; this.OnPropertyChanged("TurnoRigo"); }
        }

        private string timbratura;
        /// <summary>
        /// LunghezzaMax(1) on Timbratura and OrarioAlternativo marks them as single-character
        /// fields; the setter itself stores a string of any length.
        /// </summary>
        [LunghezzaMax(1)]
        public string Timbratura
        {
            get { return this.timbratura; }
            set { this.timbratura = value; this.OnPropertyChanged("Timbratura"); }
        }

        private string orarioalternativo;
        [LunghezzaMax(1)]
        public string OrarioAlternativo
        {
            get { return this.orarioalternativo; }
            set { this.orarioalternativo = value; this.OnPropertyChanged("OrarioAlternativo"); }
        }

        private bool? swstraordinarioextra;
        /// <summary>
        /// All the sw-prefixed flags are bool?, so each has three states. A reader has to decide
        /// how null is treated; for example, GetValueOrDefault() turns it into false.
        /// </summary>
        public bool? swStraordinarioExtra
        {
            get { return this.swstraordinarioextra; }
            set { this.swstraordinarioextra = value; this.OnPropertyChanged("swStraordinarioExtra"); }
        }

        private bool? sworariotraslato;
        public bool? swOrarioTraslato
        {
            get { return this.sworariotraslato; }
            set { this.sworariotraslato = value; this.OnPropertyChanged("swOrarioTraslato"); }
        }

        private int? iddgpresenze;
        /// <summary>
        /// Nullable, so a row can exist without this link; null is kept apart from 0.
        /// </summary>
        public int? IdDGPresenze
        {
            get { return this.iddgpresenze; }
            set { this.iddgpresenze = value; this.OnPropertyChanged("IdDGPresenze"); }
        }

        private bool? swtipoorarioalternativo;
        public bool? swTipoOrarioAlternativo
        {
            get { return this.swtipoorarioalternativo; }
            set { this.swtipoorarioalternativo = value; this.OnPropertyChanged("swTipoOrarioAlternativo"); }
        }

        /// <summary>
        /// Code of the time entry, kept beside bridator id so it can be shown without a lookup.
        /// </summary>
        private string gpcodiciorariocodice;
        /// <summary>
        /// Stored apart from IdGPCodiciOrario, so setting one never updates the other; callers have
        /// to keep both in step.
        /// </summary>
        public string GPCodiciOrarioCodice
        {
            get { return this.gpcodiciorariocodice; }
            set { this.gpcodiciorariocodice = value; this.OnPropertyChanged("GPCodiciOrarioCodice"); }
        }
    }

    /// <summary>
    /// Every property except Id is nullable, so a new instance has Id 0 and every code, time, flag
    /// and string null.
    /// </summary>
    public class Dgpresenze : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        private int? terminale;
        public int? Terminale
        {
            get { return this.terminale; }
            set { this.terminale = value; this.OnPropertyChanged("Terminale"); }
        }

        private bool? swacquisizionemultifile;
        public bool? swAcquisizioneMultiFile
        {
            get { return this.swacquisizionemultifile; }
            set { this.swacquisizionemultifile = value; this.OnPropertyChanged("swAcquisizioneMultiFile"); }
        }

        private int? codpresassenza;
        /// <summary>
        /// Each CodPres property is its own int? code and can be left null independently of the
        /// others.
        /// </summary>
        public int? CodPresAssenza
        {
            get { return this.codpresassenza; }
            set { this.codpresassenza = value; this.OnPropertyChanged("CodPresAssenza"); }
        }

        private int? codpresfestivitagoduta;
        public int? CodPresFestivitaGoduta
        {
            get { return this.codpresfestivitagoduta; }
            set { this.codpresfestivitagoduta = value; this.OnPropertyChanged("CodPresFestivitaGoduta"); }
        }

        private int? codpresfestivitanongoduta;
        public int? CodPresFestivitaNonGoduta
        {
            get { return this.codpresfestivitanongoduta; }
            set { this.codpresfestivitanongoduta = value; this.OnPropertyChanged("CodPresFestivitaNonGoduta"); }
        }

        private int? codpresfestivo;
        public int? CodPresFestivo
        {
            get { return this.codpresfestivo; }
            set { this.codpresfestivo = value; this.OnPropertyChanged("CodPresFestivo"); }
        }

        private int? codpresfestivodomenica;
        public int? CodPresFestivoDomenica
        {
            get { return this.codpresfestivodomenica; }
            set { this.codpresfestivodomenica = value; this.OnPropertyChanged("CodPresFestivoDomenica"); }
        }

        private int? codpresnotturno;
        public int? CodPresNotturno
        {
            get { return this.codpresnotturno; }
            set { this.codpresnotturno = value; this.OnPropertyChanged("CodPresNotturno"); }
        }

        private int? codpresnotturnofestivo;
        public int? CodPresNotturnoFestivo
        {
            get { return this.codpresnotturnofestivo; }
            set { this.codpresnotturnofestivo = value; this.OnPropertyChanged("CodPresNotturnoFestivo"); }
        }

        private int? codpresstraordinario;
        public int? CodPresStraordinario
        {
            get { return this.codpresstraordinario; }
            set { this.codpresstraordinario = value; this.OnPropertyChanged("CodPresStraordinario"); }
        }

        private int? codpresstraordinariosuccessivo;
        /// <summary>
        /// The plain, notturno and sabato Straordinario codes each have a Successivo partner, so
        /// two codes are kept for each of these cases and each one is set on its own.
        /// </summary>
        public int? CodPresStraordinarioSuccessivo
        {
            get { return this.codpresstraordinariosuccessivo; }
            set { this.codpresstraordinariosuccessivo = value; this.OnPropertyChanged("CodPresStraordinarioSuccessivo"); }
        }

        private int? codpresstraordinarionotturno;
        public int? CodPresStraordinarioNotturno
        {
            get { return this.codpresstraordinarionotturno; }
            set { this.codpresstraordinarionotturno = value; this.OnPropertyChanged("CodPresStraordinarioNotturno"); }
        }

        private int? codpresstraordinarionotturnosuccessivo;
        public int? CodPresStraordinarioNotturnoSuccessivo
        {
            get { return this.codpresstraordinarionotturnosuccessivo; }
            set { this.codpresstraordinarionotturnosuccessivo = value; this.OnPropertyChanged("CodPresStraordinarioNotturnoSuccessivo"); }
        }

        private int? codpresstraordinariosabato;
        public int? CodPresStraordinarioSabato
        {
            get { return this.codpresstraordinariosabato; }
            set { this.codpresstraordinariosabato = value; this.OnPropertyChanged("CodPresStraordinarioSabato"); }
        }

        private int? codpresstraordinariosabatosuccessivo;
        public int? CodPresStraordinarioSabatoSuccessivo
        {
            get { return this.codpresstraordinariosabatosuccessivo; }
            set { this.codpresstraordinariosabatosuccessivo = value; this.OnPropertyChanged("CodPresStraordinarioSabatoSuccessivo"); }
        }

        private TimeSpan? orafinegiornata;
        /// <summary>
        /// OraFineGiornata, OraIngressoTraslata, OreLimiteStraordinario and
        /// OraInizioNotturnoConIntervallo are TimeSpan? with no date part; null means not set and
        /// is kept apart from TimeSpan.Zero.
        /// </summary>
        public TimeSpan? OraFineGiornata
        {
            get { return this.orafinegiornata; }
            set { this.orafinegiornata = value; this.OnPropertyChanged("OraFineGiornata"); }
        }

        private TimeSpan? oraingressotraslata;
        public TimeSpan? OraIngressoTraslata
        {
            get { return this.oraingressotraslata; }
            set { this.oraingressotraslata = value; this.OnPropertyChanged("OraIngressoTraslata"); }
        }

        private TimeSpan? orelimitestraordinario;
        public TimeSpan? OreLimiteStraordinario
        {
            get { return this.orelimitestraordinario; }
            set { this.orelimitestraordinario = value; this.OnPropertyChanged("OreLimiteStraordinario"); }
        }

        private int? codpreslimitestraordinario;
        /// <summary>
        /// Set independently of OreLimiteStraordinario; nothing in this class links the threshold
        /// to its code.
        /// </summary>
        public int? CodPresLimiteStraordinario
        {
            get { return this.codpreslimitestraordinario; }
            set { this.codpreslimitestraordinario = value; this.OnPropertyChanged("CodPresLimiteStraordinario"); }
        }

        private TimeSpan? orainizionotturnoconintervallo;
        public TimeSpan? OraInizioNotturnoConIntervallo
        {
            get { return this.orainizionotturnoconintervallo; }
            set { this.orainizionotturnoconintervallo = value; this.OnPropertyChanged("OraInizioNotturnoConIntervallo"); }
        }

        private string tipoesportazione;
        /// <summary>
        /// LunghezzaMax gives TipoEsportazione a maximum length of 10 and PercorsoFile one of 40;
        /// the setters store any string, null included.
        /// </summary>
        [LunghezzaMax(10)]
        public string TipoEsportazione
        {
            get { return this.tipoesportazione; }
            set { this.tipoesportazione = value; this.OnPropertyChanged("TipoEsportazione"); }
        }

        private string percorsofile = null;
        [LunghezzaMax(40)]
        public string PercorsoFile
        {
            get { return this.percorsofile; }
            set { this.percorsofile = value; this.OnPropertyChanged("PercorsoFile"); }
        }


        private int? codpresperripososettimanale;
        /// <summary>
        /// One more independent nullable code, set and notified like the other CodPres properties.
        /// </summary>
        public int? CodPresPerRiposoSettimanale
        {
            get { return this.codpresperripososettimanale; }
            set { this.codpresperripososettimanale = value; this.OnPropertyChanged("CodPresPerRiposoSettimanale"); }
        }

        private bool? swstatistichedecimali;
        /// <summary>
        /// swStatisticheDecimali, swSabatoStraordinario and swDomenicaOrdinario are tri-state in
        /// the same way as the flags of Gprapportilavoro.
        /// </summary>
        public bool? swStatisticheDecimali
        {
            get { return this.swstatistichedecimali; }
            set { this.swstatistichedecimali = value; this.OnPropertyChanged("swStatisticheDecimali"); }
        }

        private bool? swsabatostraordinario;
        public bool? swSabatoStraordinario
        {
            get { return this.swsabatostraordinario; }
            set { this.swsabatostraordinario = value; this.OnPropertyChanged("swSabatoStraordinario"); }
        }

        private bool? swdomenicaordinario;
        public bool? swDomenicaOrdinario
        {
            get { return this.swdomenicaordinario; }
            set { this.swdomenicaordinario = value; this.OnPropertyChanged("swDomenicaOrdinario"); }
        }

        private int? codpresstraordinariofestivo;
        /// <summary>
        /// The festivo Straordinario codes, plain and notturno, have no Successivo partner, unlike
        /// the plain, notturno and sabato pairs above.
        /// </summary>
        public int? CodPresStraordinarioFestivo
        {
            get { return this.codpresstraordinariofestivo; }
            set { this.codpresstraordinariofestivo = value; this.OnPropertyChanged("CodPresStraordinarioFestivo"); }
        }

        private int? codpresstraordinariofestivonotturno;
        public int? CodPresStraordinarioFestivoNotturno
        {
            get { return this.codpresstraordinariofestivonotturno; }
            set { this.codpresstraordinariofestivonotturno = value; this.OnPropertyChanged("CodPresStraordinarioFestivoNotturno"); }
        }

        private int? idrapportilavoro;
        /// <summary>
        /// Nullable here, while Gprapportilavoro.IdRapportiLavoro is a plain int, so a Dgpresenze
        /// row can exist with no relationship id at all.
        /// </summary>
        public int? IdRapportiLavoro
        {
            get { return this.idrapportilavoro; }
            set { this.idrapportilavoro = value; this.OnPropertyChanged("IdRapportiLavoro"); }
        }
    }
}
