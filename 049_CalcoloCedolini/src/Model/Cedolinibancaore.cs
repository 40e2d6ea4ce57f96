/*
 * Links a payslip id and an IdBancaOre to two nullable quantities, QuotaMaturata and QuotaGoduta.
 * Every setter stores the value and then calls OnPropertyChanged with the matching property name.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinibancaore : ZENRELORModel
    {
        private int id;
        private int idcedolini;
        private int idbancaore;
        private decimal? quotamaturata;
        private decimal? quotagoduta;                

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini"); }
            }

        public int IdBancaOre
        {
            get { return idbancaore; }

            set
            {
                idbancaore = value;
                OnPropertyChanged("IdBancaOre");
            }
        }

        /// <summary>
        /// CifreIntere(4) and CifreDecimali(2) are the only constraints declared; the setter stores
        /// any decimal and keeps null distinct from zero, for QuotaGoduta as well.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? QuotaMaturata
        {
            get { return quotamaturata; }

            set
            {
                quotamaturata = value;
                OnPropertyChanged("QuotaMaturata");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? QuotaGoduta
        {
            get { return quotagoduta; }

            set
            {
                quotagoduta = value;
                OnPropertyChanged("QuotaGoduta");
            }
        }

    }
}
