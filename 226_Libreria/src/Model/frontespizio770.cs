/*
 * A plain data record with no logic of its own. Id, IdAzienda and Anno are the only members that
 * cannot be null. Every other member is a Nullable flag or number, or a string, so a new instance
 * leaves all of them null until they are set. IdAzienda and IdCaf sit beside the virtual aziende
 * and caaf navigations at the end, and a derived type may override those navigations because they
 * are virtual.
 */
using System;

namespace Libreria.Model
{
    public class frontespizio770
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// Every sw member is a Nullable&lt;bool&gt;, so code that reads one must handle three
        /// states: true, false and null for never set. A check such as == true treats null the same
        /// as false.
        /// </summary>
        public Nullable<bool> swDichiarazioneCompletata { get; set; }
        public Nullable<bool> swStampatoFrontespizio { get; set; }
        /// <summary>
        /// There is one swStampato flag per suffix. The last five suffixes (ST, SV, SX, SS, SY)
        /// match the swQuadro flags further down, while LD and LA match NumeroLD and NumeroLA.
        /// </summary>
        public Nullable<bool> swStampatoLD { get; set; }
        public Nullable<bool> swStampatoLA { get; set; }
        public Nullable<bool> swStampatoST { get; set; }
        public Nullable<bool> swStampatoSV { get; set; }
        public Nullable<bool> swStampatoSX { get; set; }
        public Nullable<bool> swStampatoSS { get; set; }
        public Nullable<bool> swStampatoSY { get; set; }
        public Nullable<bool> swCorrettiva { get; set; }
        /// <summary>
        /// EventiEccezionali, Sezione, SituazioniParticolari, NonTrasmissioneQuadri, TipologiaInvio
        /// and TipologiaSostituto are Nullable&lt;short&gt; codes. A short caps each one at 32767,
        /// and null means unset.
        /// </summary>
        public Nullable<short> EventiEccezionali { get; set; }
        public Nullable<short> Sezione { get; set; }
        public Nullable<int> NumeroLD { get; set; }
        public Nullable<int> NumeroLA { get; set; }
        public Nullable<bool> swQuadroSS { get; set; }
        public Nullable<bool> swQuadroST { get; set; }
        public Nullable<bool> swQuadroSV { get; set; }
        public Nullable<bool> swQuadroSX { get; set; }
        public Nullable<bool> swQuadroSY { get; set; }
        public Nullable<bool> swOrdinario { get; set; }
        /// <summary>
        /// Tax-code members are plain strings with no length or format check in this class, so any
        /// validation has to happen before a value is stored.
        /// </summary>
        public string CodiceFiscaleAltroSoggetto { get; set; }
        public Nullable<bool> swFirmaDichiarazione { get; set; }
        public Nullable<bool> swAvvisoIntermediario { get; set; }
        /// <summary>
        /// CodiceFiscaleRevisore has no digit and is a separate member from the numbered
        /// CodiceFiscaleRevisore1 to 5 further down; the class does not link the two sets.
        /// </summary>
        public string CodiceFiscaleRevisore { get; set; }
        public string CodiceFiscalePresCollegioSind { get; set; }
        public Nullable<bool> swFirmaRevisore { get; set; }
        public Nullable<bool> swFirmaPresCollegioSind { get; set; }
        public string TipoTrasmissione { get; set; }
        public Nullable<bool> swInvioEffettuato { get; set; }
        public string CodiceFiscaleIntermediario { get; set; }
        public Nullable<int> IdCaf { get; set; }
        public string CodiceFiscaleProfessionistaVisto { get; set; }
        public Nullable<bool> swVisto { get; set; }
        public Nullable<bool> swFirmaCaf { get; set; }
        public int Anno { get; set; }
        public string Soggetto { get; set; }
        public Nullable<short> ImpegnoATrasmettere { get; set; }
        /// <summary>
        /// DataImpegno is a Nullable&lt;DateTime&gt; kept apart from the ImpegnoATrasmettere code
        /// above it, so either one can be set without the other.
        /// </summary>
        public Nullable<System.DateTime> DataImpegno { get; set; }
        public Nullable<bool> swFirmaIntermediario { get; set; }
        public Nullable<bool> swRicezioneAvviso { get; set; }
        public Nullable<short> SituazioniParticolari { get; set; }
        public Nullable<bool> swCorrettivaTermini { get; set; }
        public Nullable<bool> swIntegrativa { get; set; }
        public Nullable<bool> swIntegrativaParziale { get; set; }
        /// <summary>
        /// The five revisore slots pair only by their trailing digit. For example,
        /// SoggettoRevisore3 is a Nullable&lt;short&gt; and CodiceFiscaleRevisore3 is its string.
        /// </summary>
        public Nullable<short> SoggettoRevisore1 { get; set; }
        public Nullable<short> SoggettoRevisore2 { get; set; }
        public Nullable<short> SoggettoRevisore3 { get; set; }
        public Nullable<short> SoggettoRevisore4 { get; set; }
        public Nullable<short> SoggettoRevisore5 { get; set; }
        public string CodiceFiscaleRevisore1 { get; set; }
        public string CodiceFiscaleRevisore2 { get; set; }
        public string CodiceFiscaleRevisore3 { get; set; }
        public string CodiceFiscaleRevisore4 { get; set; }
        public string CodiceFiscaleRevisore5 { get; set; }
        public Nullable<bool> swTrasmissioneST { get; set; }
        public Nullable<bool> swAttestazione { get; set; }
        /// <summary>
        /// The swSeparata flags appear twice, once plain and once with a trailing 2 (LD, LA, Altre,
        /// Capitali, Locazioni). CodiceFiscaleAltroSoggetto2 goes with the second set, mirroring
        /// CodiceFiscaleAltroSoggetto above.
        /// </summary>
        public Nullable<bool> swSeparataLD { get; set; }
        public Nullable<bool> swSeparataLA { get; set; }
        public Nullable<bool> swSeparataAltre { get; set; }
        public Nullable<short> NonTrasmissioneQuadri { get; set; }
        public string CodiceFiscaleAltroSoggetto2 { get; set; }
        public Nullable<bool> swSeparataLD2 { get; set; }
        public Nullable<bool> swSeparataLA2 { get; set; }
        public Nullable<bool> swSeparataAltre2 { get; set; }
        public Nullable<short> TipologiaInvio { get; set; }
        public Nullable<bool> swSeparataCapitali { get; set; }
        public Nullable<bool> swSeparataCapitali2 { get; set; }
        public Nullable<bool> swSeparataLocazioni { get; set; }
        public Nullable<bool> swSeparataLocazioni2 { get; set; }
        public Nullable<bool> swDipendente { get; set; }
        public Nullable<bool> swAutonomo { get; set; }
        /// <summary>
        /// IdentificativoInvio and ProgressivoInvio are strings rather than numbers, so leading
        /// zeros are kept and sorting follows text order: "10" sorts before "9".
        /// </summary>
        public string IdentificativoInvio { get; set; }
        public string ProgressivoInvio { get; set; }
        public Nullable<bool> swIncaricatoGestioneSeparata { get; set; }
        public Nullable<bool> swSostitutoGestioneSeparata1 { get; set; }
        public Nullable<bool> swSostitutoGestioneSeparata2 { get; set; }
        public Nullable<short> TipologiaSostituto { get; set; }
    
        /// <summary>
        /// IdAzienda is non-nullable while IdCaf is a Nullable&lt;int&gt;, so of the two related
        /// records only the caaf one can be absent.
        /// </summary>
        public virtual aziende aziende { get; set; }
        public virtual caaf caaf { get; set; }
    }
}
