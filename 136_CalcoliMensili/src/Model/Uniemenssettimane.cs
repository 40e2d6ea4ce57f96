/*
 * Holds one week row with Settimana, CodiceEvento and DifferenzeAccredito. It can point to a
 * record by IdUniemensdipendenti, to a Uniemensmeseprec by IdUniemensmeseprec, or to both. Each
 * setter stores the value and raises OnPropertyChanged with the property name, with no validation.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemenssettimane : ZENRELORModel
    {
        private int id;
        private int? iduniemensdipendenti;
        private byte settimana;
        private string? codiceevento;
        private short? differenzeaccredito;
        private int? iduniemensmeseprec;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int? IdUniemensdipendenti
        {
            get => iduniemensdipendenti;
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }

        /// <summary>
        /// A non-nullable byte, so an unassigned week reads as 0.
        /// </summary>
        [CifreIntere(2)]
        public byte Settimana
        {
            get => settimana;
            set
            {
                settimana = value;
                OnPropertyChanged("Settimana");
            }
        }

        [LunghezzaMax(3), ToUpper(true)]
        public string? CodiceEvento
        {
            get => codiceevento;
            set
            {
                codiceevento = value;
                OnPropertyChanged("CodiceEvento");
            }
        }

        [CifreIntere(5)]
        public short? DifferenzeAccredito
        {
            get => differenzeaccredito;
            set
            {
                differenzeaccredito = value;
                OnPropertyChanged("DifferenzeAccredito");
            }
        }

        /// <summary>
        /// Nullable and set only by callers; placing this object in Uniemensmeseprec.Settimane does
        /// not fill it, and nothing requires either parent key to be present.
        /// </summary>
        public int? IdUniemensmeseprec
        {
            get => iduniemensmeseprec;
            set
            {
                iduniemensmeseprec = value;
                OnPropertyChanged("IdUniemensmeseprec");
            }
        }
    }
}
