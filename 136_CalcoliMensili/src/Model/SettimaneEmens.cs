/*
 * Describes one week of the Emens data: its week number, its position within the month, a coverage
 * type string and a count of paid days. Each is set through a setter that calls OnPropertyChanged.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class SettimaneEmens: ZENRELORModel
    {
        private Int32 settimana;

        public Int32 Settimana
        {
            get { return this.settimana; }
            set { this.settimana = value; OnPropertyChanged(nameof(Settimana)); }
        }

        private Int32 settimananelmese;

        public Int32 SettimanaNelMese
        {
            get { return this.settimananelmese; }
            set { this.settimananelmese = value; OnPropertyChanged(nameof(SettimanaNelMese)); }
        }

        private string tipocopertura;

        public string TipoCopertura
        {
            get { return this.tipocopertura; }
            set { this.tipocopertura = value; OnPropertyChanged(nameof(TipoCopertura)); }
        }

        /// <summary>
        /// An Int32 with no bound in the setter, so a negative count or one above 7 is stored as
        /// given.
        /// </summary>
        private Int32 giorniretribuiti;

        public Int32 GiorniRetribuiti
        {
            get { return this.giorniretribuiti; }
            set { this.giorniretribuiti = value; OnPropertyChanged(nameof(GiorniRetribuiti)); }
        }

    }
}
