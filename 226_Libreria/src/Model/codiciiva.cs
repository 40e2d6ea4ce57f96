/*
 * Describes one codiciiva row identified by the string Codice. clifor refers to it from three
 * string columns, each with its own navigation. The scalar part holds rates as nullable decimals,
 * switches as bool or bool?, and small codes as byte?. The rest are lists of referring rows, one
 * per referencing table and sometimes two or three per table, told apart by a suffix. The
 * constructor starts every list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella codiciiva
    /// </summary>
    public class codiciiva
    {
        /// <summary>
        /// There is no Id or codiciivaId property, so EF's naming convention alone does not pick a
        /// key for this type. Codice is the string that clifor's code columns match.
        /// </summary>
        public string Codice { get; set; }
        /// <summary>
        /// A stored 0 and null are different values in these decimal? columns. Lifted arithmetic
        /// means 1000 * null yields null, not 0.
        /// </summary>
        public decimal? Aliquota { get; set; }
        public decimal? IvaIndetraibile { get; set; }
        public decimal? CostoIndetraibile { get; set; }
        public decimal? AgricolturaCompensazione { get; set; }
        public string Descrizione { get; set; }
        public int? RepartoRegistratoreCassa { get; set; }
        public string ArticoloEsenzione { get; set; }
        public int? NumeroContropartita { get; set; }
        /// <summary>
        /// These three switches are non-nullable bool, so a new instance starts false in each. The
        /// sw flags further down are bool? and start null.
        /// </summary>
        public bool Ventilazione { get; set; }
        public bool CalcoloProRata { get; set; }
        public bool AutofatturaReverseCharge { get; set; }
        /// <summary>
        /// These byte? codes hold 0 to 255 or null. This class does not define what each value
        /// means.
        /// </summary>
        public byte? TipoOperazione { get; set; }
        public string TipoIntrastat { get; set; }
        public byte? PlafondAcquisti { get; set; }
        public byte? PlafondVendite { get; set; }
        public byte? ComunicazioneDatiIvaVendite { get; set; }
        public byte? ComunicazioneDatiIvaAcquisti { get; set; }
        public byte? RimborsoCreditoTrimestrale { get; set; }
        public string AgenziaViaggi { get; set; }
        public string BeniUsati { get; set; }
        /// <summary>
        /// PercentualeBeniUsati is a whole byte, so a value like 12.5 cannot be stored, and
        /// anything above 255 does not fit.
        /// </summary>
        public byte? PercentualeBeniUsati { get; set; }
        public bool? AgricolturaIvaTeorica { get; set; }
        public bool? Precaricato { get; set; }
        public string DescrizioneStampa { get; set; }
        /// <summary>
        /// OrdineGestioneCorrispettivi is a short?, so it holds -32768 to 32767 or null.
        /// </summary>
        public short? OrdineGestioneCorrispettivi { get; set; }
        public bool? swCorrispettiviVentilazione { get; set; }
        public bool? swCalcoloRitenuta { get; set; }
        public string Natura { get; set; }
        public bool? swContributoCassa { get; set; }
        public string RiferimentoNormativo { get; set; }
        public virtual List<corrispettivi>? corrispettivi { get; set; }
        public virtual List<corrispettiviconti>? corrispettiviconti { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<raccordoredditi>? raccordoredditi { get; set; }
        public virtual List<aziendeparcellazione>? aziendeparcellazione { get; set; }
        public virtual List<movimentimagazzinoiva>? movimentimagazzinoiva { get; set; }
        public virtual List<cassaiva>? cassaiva { get; set; }
        /// <summary>
        /// These three lists match, by suffix, clifor's codiciiva_EsenzioneIva,
        /// codiciiva_htlCodiceIva and codiciiva_CodiceIvaFE navigations.
        /// </summary>
        public virtual List<clifor>? clifor_EsenzioneIva { get; set; }
        public virtual List<clifor>? clifor_htlCodiceIva { get; set; }
        public virtual List<clifor>? clifor_CodiceIvaFE { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual List<tipipagamenti>? tipipagamenti { get; set; }
        /// <summary>
        /// lineavenditeacquisti, anagraficadati770, dgmagazzino and certificazioni each have two
        /// lists here. The suffix names the column on the other table, as the clifor lists do.
        /// </summary>
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_IdIvaArt15 { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_IdIvaArrotondamenti { get; set; }
        public virtual List<anagraficadati770>? anagraficadati770 { get; set; }
        public virtual List<anagraficadati770>? anagraficadati770_CodiciIvaSpeseAnticipate { get; set; }
        public virtual List<parcella>? parcella { get; set; }
        public virtual List<movimentimagazzinoconti>? movimentimagazzinoconti { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino_CodiceIvaEsenzioneAccise { get; set; }
        public virtual List<certificazioni>? certificazioni { get; set; }
        public virtual List<certificazioni>? certificazioni_CodiceIvaSpeseAnticipate { get; set; }
        public virtual List<articoli>? articoli { get; set; }
        public virtual List<obvitix>? obvitix { get; set; }
        public virtual List<cassadettaglio>? cassadettaglio { get; set; }
        public virtual List<modellicontabiliiva>? modellicontabiliiva { get; set; }
        public virtual List<primanotaiva>? primanotaiva { get; set; }
        public virtual List<primanotadettagliofe>? primanotadettagliofe { get; set; }

        /// <summary>
        /// Every list starts empty, so a new code can gather referring rows before it is saved,
        /// without null checks.
        /// </summary>
        public codiciiva()
        {
            this.corrispettivi = new List<corrispettivi>();
            this.corrispettiviconti = new List<corrispettiviconti>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.raccordoredditi = new List<raccordoredditi>();
            this.aziendeparcellazione = new List<aziendeparcellazione>();
            this.movimentimagazzinoiva = new List<movimentimagazzinoiva>();
            this.cassaiva = new List<cassaiva>();
            this.clifor_EsenzioneIva = new List<clifor>();
            this.clifor_htlCodiceIva = new List<clifor>();
            this.clifor_CodiceIvaFE = new List<clifor>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.tipipagamenti = new List<tipipagamenti>();
            this.lineavenditeacquisti_IdIvaArt15 = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_IdIvaArrotondamenti = new List<lineavenditeacquisti>();
            this.anagraficadati770 = new List<anagraficadati770>();
            this.anagraficadati770_CodiciIvaSpeseAnticipate = new List<anagraficadati770>();
            this.parcella = new List<parcella>();
            this.movimentimagazzinoconti = new List<movimentimagazzinoconti>();
            this.dgmagazzino = new List<dgmagazzino>();
            this.dgmagazzino_CodiceIvaEsenzioneAccise = new List<dgmagazzino>();
            this.certificazioni = new List<certificazioni>();
            this.certificazioni_CodiceIvaSpeseAnticipate = new List<certificazioni>();
            this.articoli = new List<articoli>();
            this.obvitix = new List<obvitix>();
            this.cassadettaglio = new List<cassadettaglio>();
            this.modellicontabiliiva = new List<modellicontabiliiva>();
            this.primanotaiva = new List<primanotaiva>();
            this.primanotadettagliofe = new List<primanotadettagliofe>();
        }
    }
}
