/*
 * Holds one dated set of contribution rates and reductions for a sector, linked to it by
 * IdSettore. Each value sits in a private field behind a property that stores it and then raises
 * OnPropertyChanged with its own name. Unlike the building fund rows, nothing here is computed:
 * there are no totals, and the code strings beside the additional rates are stored as given.
 */
using System;
using Libreria;

#pragma warning disable 1591

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Contribution rates and reductions for one sector, valid from Decorrenza. IdSettore links a
    /// row to bridator sector, and a sector may have several dated rows.
    /// </summary>
    public class Settoricontributi : ZENRELORModel
    {
        /// <summary>
        /// Only the straordinaria item has a separate employee rate; every other rate is a single
        /// nullable value.
        /// </summary>
        private int id;
        /// <summary>
        /// Refers to a sector by number; nothing here checks that the sector exists.
        /// </summary>
        private int idsettore;
        private DateTime decorrenza;
        private decimal? ctrcigstraordinaria;
        private decimal? ctrcigstraordinariadipendente;
        private decimal? ctrmobilita;
        private decimal? ctrcigordinariaaggiuntiva;
        private decimal? ctrmalattiaaggiuntivo;
        private decimal? ctraddizionalecgo;
        private string codicectraddizionalecgo;
        private decimal? ctraddizionalecgo50;
        private string codicectraddizionalecgo50;
        private decimal? ctraddizionalecgs;
        private string codicectraddizionalecgs;
        private decimal? ctraddizionalecgs50;
        private string codicectraddizionalecgs50;
        private decimal? riduzionecuaf;
        private decimal? riduzioneedili;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdSettore { get { return idsettore; } set { idsettore = value; OnPropertyChanged("IdSettore"); } }
        /// <summary>
        /// Not nullable, so a row whose date was never set reads DateTime.MinValue.
        /// </summary>
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        /// <summary>
        /// CifreIntere and CifreDecimali are attributes only; the setters accept any decimal, and a
        /// null rate stays null because no getter substitutes zero.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCigStraordinaria { get { return ctrcigstraordinaria; } set { ctrcigstraordinaria = value; OnPropertyChanged("CtrCigStraordinaria"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCigStraordinariaDipendente { get { return ctrcigstraordinariadipendente; } set { ctrcigstraordinariadipendente = value; OnPropertyChanged("CtrCigStraordinariaDipendente"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrMobilita { get { return ctrmobilita; } set { ctrmobilita = value; OnPropertyChanged("CtrMobilita"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrCigOrdinariaAggiuntiva { get { return ctrcigordinariaaggiuntiva; } set { ctrcigordinariaaggiuntiva = value; OnPropertyChanged("CtrCigOrdinariaAggiuntiva"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrMalattiaAggiuntivo { get { return ctrmalattiaaggiuntivo; } set { ctrmalattiaaggiuntivo = value; OnPropertyChanged("CtrMalattiaAggiuntivo"); } }
        /// <summary>
        /// Each additional CGO or CGS rate, and bridator 50 variant, is paired with a code property of
        /// up to four characters. Keep each pair together when adding or renaming.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAddizionaleCgo { get { return ctraddizionalecgo; } set { ctraddizionalecgo = value; OnPropertyChanged("CtrAddizionaleCgo"); } }
        /// <summary>
        /// The code string is limited by attribute only; the setter stores any length or null, and
        /// nothing ties it to its rate being set.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgo { get { return codicectraddizionalecgo; } set { codicectraddizionalecgo = value; OnPropertyChanged("CodiceCtrAddizionaleCgo"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAddizionaleCgo50 { get { return ctraddizionalecgo50; } set { ctraddizionalecgo50 = value; OnPropertyChanged("CtrAddizionaleCgo50"); } }
        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgo50 { get { return codicectraddizionalecgo50; } set { codicectraddizionalecgo50 = value; OnPropertyChanged("CodiceCtrAddizionaleCgo50"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAddizionaleCgs { get { return ctraddizionalecgs; } set { ctraddizionalecgs = value; OnPropertyChanged("CtrAddizionaleCgs"); } }
        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgs { get { return codicectraddizionalecgs; } set { codicectraddizionalecgs = value; OnPropertyChanged("CodiceCtrAddizionaleCgs"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? CtrAddizionaleCgs50 { get { return ctraddizionalecgs50; } set { ctraddizionalecgs50 = value; OnPropertyChanged("CtrAddizionaleCgs50"); } }
        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgs50 { get { return codicectraddizionalecgs50; } set { codicectraddizionalecgs50 = value; OnPropertyChanged("CodiceCtrAddizionaleCgs50"); } }
        /// <summary>
        /// Two reduction values close the row; like the rates they are nullable, and this class
        /// does not apply them to anything.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? RiduzioneCuaf { get { return riduzionecuaf; } set { riduzionecuaf = value; OnPropertyChanged("RiduzioneCuaf"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? RiduzioneEdili { get { return riduzioneedili; } set { riduzioneedili = value; OnPropertyChanged("RiduzioneEdili"); } }
    }
}
