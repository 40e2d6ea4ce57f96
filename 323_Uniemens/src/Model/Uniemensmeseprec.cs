/*
 * Holds a previous-month correction joined to one employee record by IdUniemensdipendenti. It
 * carries worker type, paid days and useful weeks, a bonus with its start date, and a notice
 * period with its taxable amount and week count. It also has theoretical pay, workable hours,
 * hiring and termination details, and six week and coverage slots. Every property setter stores
 * the value and then calls the inherited OnPropertyChanged with its own name. The
 * Uniemenssettimane and Uniemensgiorno items in its Tsettimane and TUniemensgiorno fields each
 * have a nullable IdUniemensmeseprec that can hold an Id like this one's.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Data.SqlTypes;
using System.Reflection.Metadata;

namespace Uniemens.Model
{
    /// <summary>
    /// A correction for a previous month of one employee. Bridator six week slots are flattened into
    /// numbered pairs, and it holds public collections of weeks and days.
    /// </summary>
    public class Uniemensmeseprec : ZENRELORModel
    {
        int id;
        /// <summary>
        /// Non-nullable here, unlike the nullable IdUniemensdipendenti on the week and day rows.
        /// Every previous-month record therefore names an employee record, even if that is only 0
        /// while unset.
        /// </summary>
        int iduniemensdipendenti;
        string tipolavoratore;
        Byte? giorniretribuiti;
        Int16? settimaneutili;
        decimal? bonusimporto;
        DateTime? bonusdecorrenza;
        DateTime? preavvisodatadal;
        DateTime? preavvisodataal;
        decimal? preavvisoimponibile;
        Byte? preavvisonumerosettimane;
        Byte? settimana1;
        string tipocopertura1;
        Byte? settimana2;
        string tipocopertura2;
        Byte? settimana3;
        string tipocopertura3;
        Byte? settimana4;
        string tipocopertura4;
        Byte? settimana5;
        string tipocopertura5;
        Byte? settimana6;
        string tipocopertura6;
        string annomese;
        int? retribuzioneteorica;
        decimal? orelavorabili;
        DateTime? dataassunzione;
        string tipoassunzione;
        DateTime? datacessazione;
        string tipocessazione;
        /// <summary>
        /// Public fields rather than properties. Both are null until assigned, and reassigning them
        /// raises no notification. Items added later signal only through ObservableCollection's own
        /// CollectionChanged event.
        /// </summary>
        public ObservableCollection<Uniemenssettimane> Tsettimane;
        public ObservableCollection<Uniemensgiorno> TUniemensgiorno;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }
        public int IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                base.OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        /// <summary>
        /// Declared for two characters in upper case, the same limits as TipoLavoratore on
        /// Uniemensvariazioni.
        /// </summary>
        [LunghezzaMax(2)]
        [ToUpper(true)]
        public string TipoLavoratore
        {
            get
            {
                return tipolavoratore;
            }
            set
            {
                tipolavoratore = value;
                base.OnPropertyChanged("TipoLavoratore");
            }
        }
        /// <summary>
        /// A byte declared for two whole digits, so at most 99 by the attribute, though the type
        /// would hold up to 255.
        /// </summary>
        [CifreIntere(2)]
        public byte? GiorniRetribuiti
        {
            get
            {
                return giorniretribuiti;
            }
            set
            {
                giorniretribuiti = value;
                base.OnPropertyChanged("GiorniRetribuiti");
            }
        }
        public Int16? SettimaneUtili
        {
            get
            {
                return settimaneutili;
            }
            set
            {
                settimaneutili = value;
                base.OnPropertyChanged("SettimaneUtili");
            }
        }
        /// <summary>
        /// Declared for five whole and two decimal digits, so at most 99999.99. PreavvisoImponibile
        /// carries the same limits.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? BonusImporto
        {
            get
            {
                return bonusimporto;
            }
            set
            {
                bonusimporto = value;
                base.OnPropertyChanged("BonusImporto");
            }
        }
        public DateTime? BonusDecorrenza
        {
            get
            {
                return bonusdecorrenza;
            }
            set
            {
                bonusdecorrenza = value;
                base.OnPropertyChanged("BonusDecorrenza");
            }
        }
        /// <summary>
        /// The notice period runs from PreavvisoDataDal to PreavvisoDataAl. Both are nullable, and
        /// nothing here checks their order or ties PreavvisoNumeroSettimane to their span.
        /// </summary>
        public DateTime? PreavvisoDataDal
        {
            get
            {
                return preavvisodatadal;
            }
            set
            {
                preavvisodatadal = value;
                base.OnPropertyChanged("PreavvisoDataDal");
            }
        }
        public DateTime? PreavvisoDataAl
        {
            get
            {
                return preavvisodataal;
            }
            set
            {
                preavvisodataal = value;
                base.OnPropertyChanged("PreavvisoDataAl");
            }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? PreavvisoImponibile
        {
            get
            {
                return preavvisoimponibile;
            }
            set
            {
                preavvisoimponibile = value;
                base.OnPropertyChanged("PreavvisoImponibile");
            }
        }
        /// <summary>
        /// One whole digit only, so the notice week count stays between 0 and 9.
        /// </summary>
        [CifreIntere(1)]
        public byte? PreavvisoNumeroSettimane
        {
            get
            {
                return preavvisonumerosettimane;
            }
            set
            {
                preavvisonumerosettimane = value;
                base.OnPropertyChanged("PreavvisoNumeroSettimane");
            }
        }
        /// <summary>
        /// Slot 1 of six. Each SettimanaN, a byte of up to two digits, sits with TipoCoperturaN, a
        /// single character. Both are nullable, so a slot can be left empty, and nothing here
        /// checks that both halves of a slot are set.
        /// </summary>
        [CifreIntere(2)]
        public Byte? Settimana1
        {
            get
            {
                return settimana1;
            }
            set
            {
                settimana1 = value;
                base.OnPropertyChanged("Settimana1");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura1
        {
            get
            {
                return tipocopertura1;
            }
            set
            {
                tipocopertura1 = value;
                base.OnPropertyChanged("TipoCopertura1");
            }
        }
        [CifreIntere(2)]
        public Byte? Settimana2
        {
            get
            {
                return settimana2;
            }
            set
            {
                settimana2 = value;
                base.OnPropertyChanged("Settimana2");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura2
        {
            get
            {
                return tipocopertura2;
            }
            set
            {
                tipocopertura2 = value;
                base.OnPropertyChanged("TipoCopertura2");
            }
        }
        [CifreIntere(2)]
        public Byte? Settimana3
        {
            get
            {
                return settimana3;
            }
            set
            {
                settimana3 = value;
                base.OnPropertyChanged("Settimana3");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura3
        {
            get
            {
                return tipocopertura3;
            }
            set
            {
                tipocopertura3 = value;
                base.OnPropertyChanged("TipoCopertura3");
            }
        }
        [CifreIntere(2)]
        public Byte? Settimana4
        {
            get
            {
                return settimana4;
            }
            set
            {
                settimana4 = value;
                base.OnPropertyChanged("Settimana4");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura4
        {
            get
            {
                return tipocopertura4;
            }
            set
            {
                tipocopertura4 = value;
                base.OnPropertyChanged("TipoCopertura4");
            }
        }
        [CifreIntere(2)]
        public Byte? Settimana5
        {
            get
            {
                return settimana5;
            }
            set
            {
                settimana5 = value;
                base.OnPropertyChanged("Settimana5");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura5
        {
            get
            {
                return tipocopertura5;
            }
            set
            {
                tipocopertura5 = value;
                base.OnPropertyChanged("TipoCopertura5");
            }
        }
        [CifreIntere(2)]
        public Byte? Settimana6
        {
            get
            {
                return settimana6;
            }
            set
            {
                settimana6 = value;
                base.OnPropertyChanged("Settimana6");
            }
        }
        [LunghezzaMax(1)]
        public string TipoCopertura6
        {
            get
            {
                return tipocopertura6;
            }
            set
            {
                tipocopertura6 = value;
                base.OnPropertyChanged("TipoCopertura6");
            }
        }
        /// <summary>
        /// Seven characters, the same limit as AnnoMese on Uniemenscig and Uniemensvariazioni.
        /// </summary>
        [LunghezzaMax(7)]
        public string AnnoMese
        {
            get
            {
                return annomese;
            }
            set
            {
                annomese = value;
                base.OnPropertyChanged("AnnoMese");
            }
        }
        /// <summary>
        /// A nullable int declared for five whole digits, so it holds no cents. OreLavorabili below
        /// allows three whole and two decimal digits, up to 999.99.
        /// </summary>
        [CifreIntere(5)]
        public int? RetribuzioneTeorica
        {
            get
            {
                return retribuzioneteorica;
            }
            set
            {
                retribuzioneteorica = value;
                base.OnPropertyChanged("RetribuzioneTeorica");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorabili
        {
            get
            {
                return orelavorabili;
            }
            set
            {
                orelavorabili = value;
                base.OnPropertyChanged("OreLavorabili");
            }
        }
        public DateTime? DataAssunzione
        {
            get
            {
                return dataassunzione;
            }
            set
            {
                dataassunzione = value;
                base.OnPropertyChanged("DataAssunzione");
            }
        }
        /// <summary>
        /// Each date has a two-character type beside it: TipoAssunzione for DataAssunzione and
        /// TipoCessazione for DataCessazione.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoAssunzione
        {
            get
            {
                return tipoassunzione;
            }
            set
            {
                tipoassunzione = value;
                base.OnPropertyChanged("TipoAssunzione");
            }
        }
        public DateTime? DataCessazione
        {
            get
            {
                return datacessazione;
            }
            set
            {
                datacessazione = value;
                base.OnPropertyChanged("DataCessazione");
            }
        }
        [LunghezzaMax(2)]
        public string TipoCessazione
        {
            get
            {
                return tipocessazione;
            }
            set
            {
                tipocessazione = value;
                base.OnPropertyChanged("TipoCessazione");
            }
        }
    }
}
