/*
 * A detail row linked to its header by IdProspettiContabili. It is placed by Sezione, an optional
 * SottoSezione and Rigo, and carries two optional values and a description. LunghezzaMax,
 * CifreIntere and CifreDecimali attributes mark several properties, but the setters store whatever
 * they receive and call OnPropertyChanged.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Prospetticontabilidettaglio:ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }


        private Int32 idprospetticontabili;

        public Int32 IdProspettiContabili
        {
            get { return this.idprospetticontabili; }
            set { this.idprospetticontabili = value; OnPropertyChanged(nameof(IdProspettiContabili)); }
        }


        private string sezione;

        [LunghezzaMax(2)]
        public string Sezione
        {
            get { return this.sezione; }
            set { this.sezione = value; OnPropertyChanged(nameof(Sezione)); }
        }


        /// <summary>
        /// Rigo is a required Int16 that runs up to 32767, while SottoSezione may be null.
        /// </summary>
        private Int16 rigo;

        public Int16 Rigo
        {
            get { return this.rigo; }
            set { this.rigo = value; OnPropertyChanged(nameof(Rigo)); }
        }


        private Decimal? valore1;

        /// <summary>
        /// Valore1 and Valore2 are nullable, so a row can carry one, both or neither. The setter
        /// stores the decimal as given, so 12.345 stays 12.345.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Valore1
        {
            get { return this.valore1; }
            set { this.valore1 = value; OnPropertyChanged(nameof(Valore1)); }
        }


        private Decimal? valore2;

        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Valore2
        {
            get { return this.valore2; }
            set { this.valore2 = value; OnPropertyChanged(nameof(Valore2)); }
        }


        private string descrizione;

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }


        private Byte? sottosezione;

        public Byte? SottoSezione
        {
            get { return this.sottosezione; }
            set { this.sottosezione = value; OnPropertyChanged(nameof(SottoSezione)); }
        }



    }
}
