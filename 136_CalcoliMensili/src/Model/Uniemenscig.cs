/*
 * Holds one weekly event row: an AnnoMese string, a Settimana number, a CodiceEvento,
 * DifferenzeAccredito and a TipoCopertura. Each setter stores the value and raises
 * OnPropertyChanged with the property name, without validation. Uniemenssettimane has the same
 * Settimana, CodiceEvento and DifferenzeAccredito shape plus a link to Uniemensmeseprec.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemenscig : ZENRELORModel
    {
        private int id;
        private int? iduniemensdipendenti;
        private string? annomese;
        private byte settimana;
        private string? codiceevento;
        private short? differenzeaccredito;
        private string? tipocopertura;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Nullable, unlike the int key in Uniemensautorizcig, so a row can exist with no
        /// IdUniemensdipendenti set.
        /// </summary>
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
        /// AnnoMese is kept as a plain string; nothing here parses it or checks its format.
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
        /// Settimana is a non-nullable byte, so a new object reports 0 until it is assigned.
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

        [LunghezzaMax(1)]
        public string? TipoCopertura
        {
            get => tipocopertura;
            set
            {
                tipocopertura = value;
                OnPropertyChanged("TipoCopertura");
            }
        }
    }
}
