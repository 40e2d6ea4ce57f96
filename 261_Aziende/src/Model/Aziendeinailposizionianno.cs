/*
 * Holds one year's figures for an Aziendeinailposizioni: rates, a reduction percentage and type,
 * advance and estimated amounts, an additional pay figure and a reduction switch. Each instance
 * refers to its position through InailPosizioni and to its year through Anno. Every setter writes
 * the field first and then calls the inherited OnPropertyChanged with the property name.
 */
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace Aziende.Model
{
    public class Aziendeinailposizionianno : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Holds the parent position as an object reference. The setter accepts null, and nothing
        /// here checks that the year belongs to that position.
        /// </summary>
        private Aziendeinailposizioni inailposizioni;
        public Aziendeinailposizioni InailPosizioni
        {
            get { return inailposizioni; }
            set { inailposizioni = value; OnPropertyChanged("InailPosizioni"); }
        }

        /// <summary>
        /// Anno is a non-nullable short, so an unassigned object reports year 0. A short covers
        /// four-digit years up to 9999.
        /// </summary>
        private short anno;
        [CifreIntere(4)]
        public short Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        /// <summary>
        /// Tasso and TassoSilicosiAsbestosi are separate decimal? rates with the same tags. The
        /// setter applies no rounding, so a value with more decimals is stored as given.
        /// </summary>
        private decimal? tasso;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Tasso
        {
            get { return tasso; }
            set { tasso = value; OnPropertyChanged("Tasso"); }
        }

        private decimal? tassosilicosiasbestosi;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? TassoSilicosiAsbestosi
        {
            get { return tassosilicosiasbestosi; }
            set { tassosilicosiasbestosi = value; OnPropertyChanged("TassoSilicosiAsbestosi"); }
        }

        /// <summary>
        /// AgevolazionePerc and AgevolazioneTipo are set independently: a percentage can exist
        /// without a type and the reverse.
        /// </summary>
        private decimal? agevolazioneperc;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? AgevolazionePerc
        {
            get { return agevolazioneperc; }
            set { agevolazioneperc = value; OnPropertyChanged("AgevolazionePerc"); }
        }

        private byte? agevolazionetipo;
        [CifreIntere(2)]
        public byte? AgevolazioneTipo
        {
            get { return agevolazionetipo; }
            set { agevolazionetipo = value; OnPropertyChanged("AgevolazioneTipo"); }
        }

        /// <summary>
        /// ImportoAnticipato and ImportoPresunto are separate decimal? amounts. Nothing here
        /// derives one from the other or compares them.
        /// </summary>
        private decimal? importoanticipato;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImportoAnticipato
        {
            get { return importoanticipato; }
            set { importoanticipato = value; OnPropertyChanged("ImportoAnticipato"); }
        }

        private decimal? importopresunto;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImportoPresunto
        {
            get { return importopresunto; }
            set { importopresunto = value; OnPropertyChanged("ImportoPresunto"); }
        }

        private decimal? retribuzioniaggiuntiva;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? RetribuzioniAggiuntiva
        {
            get { return retribuzioniaggiuntiva; }
            set { retribuzioniaggiuntiva = value; OnPropertyChanged("RetribuzioniAggiuntiva"); }
        }

        /// <summary>
        /// bool? switch: null stays distinct from false.
        /// </summary>
        private bool? swautotrasportoriduzioni;
        public bool? swAutotrasportoRiduzioni
        {
            get { return swautotrasportoriduzioni; }
            set { swautotrasportoriduzioni = value; OnPropertyChanged("swAutotrasportoRiduzioni"); }
        }

        /// <summary>
        /// Another decimal? with the same tags as AgevolazionePerc. Null means no reduction value
        /// has been set.
        /// </summary>
        private decimal? riduzionel1472013;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RiduzioneL1472013
        {
            get { return riduzionel1472013; }
            set { riduzionel1472013 = value; OnPropertyChanged("RiduzioneL1472013"); }
        }
    }
}
