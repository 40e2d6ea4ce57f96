/*
 * Links one contract to one surcharge type with a value, as a bindable record. Valore is a
 * non-nullable decimal with three integer digits and two decimals, so it reads 0 until set.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Contrattimaggiorazioni : ZENRELORModel
    {
        private int id;
        private int idcontratto;
        private int idtipimaggiorazione;
        private decimal valore;

        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }
        public int IdContratto
        {
            get { return this.idcontratto; }
            set { this.idcontratto = value; this.OnPropertyChanged("IdContratto"); }
        }
        public int IdTipiMaggiorazione
        {
            get { return this.idtipimaggiorazione; }
            set { this.idtipimaggiorazione = value; this.OnPropertyChanged("IdTipiMaggiorazione"); }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return this.valore; }
            set { this.valore = value; this.OnPropertyChanged("Valore"); }
        }

        /// <summary>
        /// Tipo is an auto-property with no backing field, so setting it raises no notification.
        /// </summary>
        public string Tipo { get; set; }
    }
}
