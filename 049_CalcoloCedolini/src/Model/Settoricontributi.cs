/*
 * Bindable set of contribution values from a Decorrenza, keyed by Id and IdSettore. It holds
 * nullable rates for CigStraordinaria, its Dipendente part, Mobilita, CigOrdinariaAggiuntiva,
 * MalattiaAggiuntivo, the Cgo and Cgs additionals and AddizionaleAspi, plus code strings paired
 * with the additionals and two reductions. Each property stores into a backing field and then
 * raises OnPropertyChanged through ZENRELORModel. No arithmetic happens here. Settori creates an
 * empty instance in its constructor, so every value starts at its default: 0 ids,
 * DateTime.MinValue, and null rates and codes.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Settoricontributi : ZENRELORModel
    {
        int id;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// IdSettore is only a number; an instance made by the Settori constructor keeps 0 here
        /// until assigned, even though it hangs off a Settori with its own Id.
        /// </summary>
        int idsettore;

        public int IdSettore
        {
            get
            {
                return idsettore;
            }

            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }

        DateTime decorrenza;

        public DateTime Decorrenza
        {
            get
            {
                return decorrenza;
            }

            set
            {
                decorrenza = value;
                OnPropertyChanged(nameof(Decorrenza));
            }
        }

        /// <summary>
        /// Rates are decimal?: null means absent, distinct from 0, and lifted arithmetic with a
        /// null operand yields null rather than 0.
        /// </summary>
        decimal? ctrcigstraordinaria;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCigStraordinaria
        {
            get
            {
                return ctrcigstraordinaria;
            }

            set
            {
                ctrcigstraordinaria = value;
                OnPropertyChanged(nameof(CtrCigStraordinaria));
            }
        }

        /// <summary>
        /// Dipendente part of CigStraordinaria, held as a separate nullable value, so one may be
        /// set while the other stays null.
        /// </summary>
        decimal? ctrcigstraordinariadipendente;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCigStraordinariaDipendente
        {
            get
            {
                return ctrcigstraordinariadipendente;
            }

            set
            {
                ctrcigstraordinariadipendente = value;
                OnPropertyChanged(nameof(CtrCigStraordinariaDipendente));
            }
        }

        decimal? ctrmobilita;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrMobilita
        {
            get
            {
                return ctrmobilita;
            }

            set
            {
                ctrmobilita = value;
                OnPropertyChanged(nameof(CtrMobilita));
            }
        }

        decimal? ctrcigordinariaaggiuntiva;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCigOrdinariaAggiuntiva
        {
            get
            {
                return ctrcigordinariaaggiuntiva;
            }

            set
            {
                ctrcigordinariaaggiuntiva = value;
                OnPropertyChanged(nameof(CtrCigOrdinariaAggiuntiva));
            }
        }

        decimal? ctrmalattiaaggiuntivo;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrMalattiaAggiuntivo
        {
            get
            {
                return ctrmalattiaaggiuntivo;
            }

            set
            {
                ctrmalattiaaggiuntivo = value;
                OnPropertyChanged(nameof(CtrMalattiaAggiuntivo));
            }
        }

        /// <summary>
        /// Each additional comes as a rate plus a four-character code: Cgo, Cgo50, Cgs and Cgs50.
        /// Rate and code are stored independently, so a rate can be set with a null code.
        /// </summary>
        decimal? ctraddizionalecgo;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAddizionaleCgo
        {
            get
            {
                return ctraddizionalecgo;
            }

            set
            {
                ctraddizionalecgo = value;
                OnPropertyChanged(nameof(CtrAddizionaleCgo));
            }
        }

        string codicectraddizionalecgo;

        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgo
        {
            get
            {
                return codicectraddizionalecgo;
            }

            set
            {
                codicectraddizionalecgo = value;
                OnPropertyChanged(nameof(CodiceCtrAddizionaleCgo));
            }
        }

        /// <summary>
        /// The 50 variants are their own properties; no value here is computed from the base Cgo or
        /// Cgs rate.
        /// </summary>
        decimal? ctraddizionalecgo50;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAddizionaleCgo50
        {
            get
            {
                return ctraddizionalecgo50;
            }

            set
            {
                ctraddizionalecgo50 = value;
                OnPropertyChanged(nameof(CtrAddizionaleCgo50));
            }
        }

        string codicectraddizionalecgo50;

        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgo50
        {
            get
            {
                return codicectraddizionalecgo50;
            }

            set
            {
                codicectraddizionalecgo50 = value;
                OnPropertyChanged(nameof(CodiceCtrAddizionaleCgo50));
            }
        }

        decimal? ctraddizionalecgs;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAddizionaleCgs
        {
            get
            {
                return ctraddizionalecgs;
            }

            set
            {
                ctraddizionalecgs = value;
                OnPropertyChanged(nameof(CtrAddizionaleCgs));
            }
        }

        string codicectraddizionalecgs;

        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgs
        {
            get
            {
                return codicectraddizionalecgs;
            }

            set
            {
                codicectraddizionalecgs = value;
                OnPropertyChanged(nameof(CodiceCtrAddizionaleCgs));
            }
        }

        decimal? ctraddizionalecgs50;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAddizionaleCgs50
        {
            get
            {
                return ctraddizionalecgs50;
            }

            set
            {
                ctraddizionalecgs50 = value;
                OnPropertyChanged(nameof(CtrAddizionaleCgs50));
            }
        }

        string codicectraddizionalecgs50;

        [LunghezzaMax(4)]
        public string CodiceCtrAddizionaleCgs50
        {
            get
            {
                return codicectraddizionalecgs50;
            }

            set
            {
                codicectraddizionalecgs50 = value;
                OnPropertyChanged(nameof(CodiceCtrAddizionaleCgs50));
            }
        }

        /// <summary>
        /// RiduzioneCuaf and RiduzioneEdili are stored values only; nothing here subtracts them
        /// from any rate.
        /// </summary>
        decimal? riduzionecuaf;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? RiduzioneCuaf
        {
            get
            {
                return riduzionecuaf;
            }

            set
            {
                riduzionecuaf = value;
                OnPropertyChanged(nameof(RiduzioneCuaf));
            }
        }

        decimal? riduzioneedili;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? RiduzioneEdili
        {
            get
            {
                return riduzioneedili;
            }

            set
            {
                riduzioneedili = value;
                OnPropertyChanged(nameof(RiduzioneEdili));
            }
        }

        decimal? ctraddizionaleaspi;

        /// <summary>
        /// The only rate here without CifreIntere or CifreDecimali attributes, so code that reads
        /// those attributes finds none on it; its setter works like the others.
        /// </summary>
        public decimal? CtrAddizionaleAspi
        {
            get
            {
                return ctraddizionaleaspi;
            }

            set
            {
                ctraddizionaleaspi = value;
                OnPropertyChanged(nameof(CtrAddizionaleAspi));
            }
        }
    }
}
