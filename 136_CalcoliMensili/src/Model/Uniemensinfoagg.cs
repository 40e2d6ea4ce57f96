/*
 * Holds one extra-information row for a record referenced by IdUniemensDipendenti: a
 * CodiceCausale, an AnnoMese string, an Importo, an Identificativo and an optional BaseRif. Each
 * setter stores the value and raises OnPropertyChanged with the property name, with no validation.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemensinfoagg : ZENRELORModel
    {
        private int id;
        private int iduniemensdipendenti;
        private string? codicecausale;
        private string? annomese;
        private decimal importo;
        private string? identificativo;
        private int? baserif;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdUniemensDipendenti
        {
            get => iduniemensdipendenti;
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensDipendenti");
            }
        }

        [LunghezzaMax(4)]
        public string? CodiceCausale
        {
            get => codicecausale;
            set
            {
                codicecausale = value;
                OnPropertyChanged("CodiceCausale");
            }
        }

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
        /// Importo is a non-nullable decimal, so a new object holds 0 and cannot express a missing
        /// amount the way the nullable amounts in the other classes can.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Importo
        {
            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        [LunghezzaMax(16)]
        public string? Identificativo
        {
            get => identificativo;
            set
            {
                identificativo = value;
                OnPropertyChanged("Identificativo");
            }
        }

        /// <summary>
        /// BaseRif carries no attribute, unlike the other value properties here, and is nullable.
        /// </summary>
        public int? BaseRif
        {
            get => baserif;
            set
            {
                baserif = value;
                OnPropertyChanged("BaseRif");
            }
        }
    }
}
