/*
 * Holds one previous-month row for a record referenced by IdUniemensdipendenti. It carries pay
 * figures, a bonus, a notice period, six flat Settimana and TipoCopertura pairs, and three child
 * collections. Each property wraps a private field, and its setter stores the value and raises
 * OnPropertyChanged with the property name. No setter checks the value or keeps related properties
 * consistent. The flat week slots and the collections are separate storage, so code that fills one
 * must update the other itself if both are to agree.
 */
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemensmeseprec : ZENRELORModel
    {
        private int id;
        private int iduniemensdipendenti;
        private string? tipolavoratore;
        private byte? giorniretribuiti;
        private short? settimaneutili;
        private decimal? bonusimporto;
        private DateTime? bonusdecorrenza;
        private DateTime? preavvisodatadal;
        private DateTime? preavvisodataal;
        private decimal? preavvisoimponibile;
        private byte? preavvisonumerosettimane;
        /// <summary>
        /// The six numbered week and cover pairs are independent nullable fields. A slot left null
        /// has no week, and nothing here prevents the same week number from appearing in two slots.
        /// </summary>
        private byte? settimana1;
        private string? tipocopertura1;
        private byte? settimana2;
        private string? tipocopertura2;
        private byte? settimana3;
        private string? tipocopertura3;
        private byte? settimana4;
        private string? tipocopertura4;
        private byte? settimana5;
        private string? tipocopertura5;
        private byte? settimana6;
        private string? tipocopertura6;
        private string? annomese;
        private int? retribuzioneteorica;
        private decimal? orelavorabili;
        /// <summary>
        /// All three collections start as null and must be created before items are added.
        /// </summary>
        private ObservableCollection<SettimaneEmens>? settimaneemens;
        private ObservableCollection<Uniemenssettimane>? settimane;
        private ObservableCollection<Uniemensgiorno>? uniemensgiorno;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdUniemensdipendenti
        {
            get => iduniemensdipendenti;
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }

        [LunghezzaMax(2), ToUpper(true)]
        public string? TipoLavoratore
        {
            get => tipolavoratore;
            set
            {
                tipolavoratore = value;
                OnPropertyChanged("TipoLavoratore");
            }
        }

        [CifreIntere(2)]
        public byte? GiorniRetribuiti
        {
            get => giorniretribuiti;
            set
            {
                giorniretribuiti = value;
                OnPropertyChanged("GiorniRetribuiti");
            }
        }

        /// <summary>
        /// Unlike most numeric properties here, SettimaneUtili carries no CifreIntere attribute.
        /// </summary>
        public short? SettimaneUtili
        {
            get => settimaneutili;
            set
            {
                settimaneutili = value;
                OnPropertyChanged("SettimaneUtili");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? BonusImporto
        {
            get => bonusimporto;
            set
            {
                bonusimporto = value;
                OnPropertyChanged("BonusImporto");
            }
        }

        /// <summary>
        /// BonusDecorrenza is not tied to BonusImporto, so either can be set without the other.
        /// </summary>
        public DateTime? BonusDecorrenza {
            get => bonusdecorrenza;
            set
            {
                bonusdecorrenza = value;
                OnPropertyChanged("BonusDecorrenza");
            }

        }

        /// <summary>
        /// PreavvisoDataDal and PreavvisoDataAl are independent, and nothing here checks their
        /// order or derives PreavvisoNumeroSettimane from them.
        /// </summary>
        public DateTime? PreavvisoDataDal
            {
            get => preavvisodatadal;
            set
            {
                preavvisodatadal = value;
                OnPropertyChanged("PreavvisoDataDal");
            }
        }

        public DateTime? PreavvisoDataAl
        {
            get => preavvisodataal;
            set
            {
                preavvisodataal = value;
                OnPropertyChanged("PreavvisoDataAl");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? PreavvisoImponibile
        {
            get => preavvisoimponibile;
            set
            {
                preavvisoimponibile = value;
                OnPropertyChanged("PreavvisoImponibile");
            }
        }

        /// <summary>
        /// A nullable byte whose attached CifreIntere(1) is metadata only; the setter accepts any
        /// value from 0 to 255.
        /// </summary>
        [CifreIntere(1)]
        public byte? PreavvisoNumeroSettimane
        {
            get => preavvisonumerosettimane;
            set
            {
                preavvisonumerosettimane = value;
                OnPropertyChanged("PreavvisoNumeroSettimane");
            }
        }

        /// <summary>
        /// Slot 1 of the six. Each SettimanaN pairs with TipoCoperturaN by number only, and the
        /// class does not link them.
        /// </summary>
        [CifreIntere(2)]
        public byte? Settimana1 {
            get => settimana1;
            set
            {
                settimana1 = value;
                OnPropertyChanged("Settimana1");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura1
        {
            get => tipocopertura1;
            set
            {
                tipocopertura1 = value;
                OnPropertyChanged("TipoCopertura1");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana2
        {
            get => settimana2;
            set
            {
                settimana2 = value;
                OnPropertyChanged("Settimana2");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura2
        {
            get => tipocopertura2;
            set
            {
                tipocopertura2 = value;
                OnPropertyChanged("TipoCopertura2");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana3
        {
            get => settimana3;
            set
            {
                settimana3 = value;
                OnPropertyChanged("Settimana3");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura3
        {
            get => tipocopertura3;
            set
            {
                tipocopertura3 = value;
                OnPropertyChanged("TipoCopertura3");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana4
        {
            get => settimana4;
            set
            {
                settimana4 = value;
                OnPropertyChanged("Settimana4");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura4
        {
            get => tipocopertura4;
            set
            {
                tipocopertura4 = value;
                OnPropertyChanged("TipoCopertura4");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana5
        {
            get => settimana5;
            set
            {
                settimana5 = value;
                OnPropertyChanged("Settimana5");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura5
        {
            get => tipocopertura5;
            set
            {
                tipocopertura5 = value;
                OnPropertyChanged("TipoCopertura5");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana6
        {
            get => settimana6;
            set
            {
                settimana6 = value;
                OnPropertyChanged("Settimana6");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCopertura6
        {
            get => tipocopertura6;
            set
            {
                tipocopertura6 = value;
                OnPropertyChanged("TipoCopertura6");
            }
        }

        /// <summary>
        /// AnnoMese is kept as a string, independent of the dates above, and is never parsed here.
        /// </summary>
        [LunghezzaMax(7)]
        public string? AnnoMese
            {
            get => annomese;
            set
            {
                annomese = value;
                OnPropertyChanged("AnnoMese");
            }
        }

        /// <summary>
        /// RetribuzioneTeorica is a nullable int, so only whole amounts are stored, unlike the
        /// decimal bonus and notice amounts.
        /// </summary>
        [CifreIntere(5)]
        public int? RetribuzioneTeorica
        {
            get => retribuzioneteorica;
            set
            {
                retribuzioneteorica = value;
                OnPropertyChanged("RetribuzioneTeorica");
            }
        }

        /// <summary>
        /// OreLavorabili is decimal, so fractional hours are stored exactly.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? OreLavorabili
        {
            get => orelavorabili;
            set
            {
                orelavorabili = value;
                OnPropertyChanged("OreLavorabili");
            }
        }

        public ObservableCollection<SettimaneEmens>? SettimaneEmens
        {
            get => settimaneemens;
            set
            {
                settimaneemens = value;
                OnPropertyChanged("SettimaneEmens");
            }
        }

        /// <summary>
        /// Holds Uniemenssettimane items, which carry their own IdUniemensmeseprec key. Adding an
        /// item here does not set that key to this Id, so the caller must keep the two in step.
        /// </summary>
        public ObservableCollection<Uniemenssettimane>? Settimane
        {
            get => settimane;
            set
            {
                settimane = value;
                OnPropertyChanged("Settimane");
            }
        }

        /// <summary>
        /// As with the other collections, replacing it raises PropertyChanged, while changes to its
        /// items go through ObservableCollection's CollectionChanged.
        /// </summary>
        public ObservableCollection<Uniemensgiorno>? UniemensGiorno
        {
            get => uniemensgiorno;
            set
            {
                uniemensgiorno = value;
                OnPropertyChanged("UniemensGiorno");
            }
        }
    }
}
