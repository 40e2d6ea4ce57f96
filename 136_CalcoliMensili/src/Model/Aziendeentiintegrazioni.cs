/*
 * A bindable row tied to an Aziendeenti through IdAziendeenti, holding a code, a count, three
 * decimal amounts and a start and end month and year. Every setter stores the value and then
 * notifies under the property's name.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations.Schema;

namespace CalcoliMensili.Model
{
    public class Aziendeentiintegrazioni : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        private int idaziendeenti;
        public int IdAziendeenti { get => idaziendeenti; set { idaziendeenti = value; OnPropertyChanged("IdAziendeenti"); } }
        private string codicedm;
        [LunghezzaMax(4)]
        public string CodiceDM { get => codicedm; set { codicedm = value; OnPropertyChanged("CodiceDM"); } }
        private Nullable<Int16> dipendenti;
        public Nullable<Int16> Dipendenti { get => dipendenti; set { dipendenti = value; OnPropertyChanged("Dipendenti"); } }
        private Nullable<decimal> valore;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Valore { get => valore; set { valore = value; OnPropertyChanged("Valore"); } }
        /// <summary>
        /// Valore, Imponibile and Importo carry the same CifreIntere(6) and CifreDecimali(2) tags
        /// and are nullable, so an unset amount is null rather than zero.
        /// </summary>
        private Nullable<decimal> imponibile;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Imponibile { get => imponibile; set { imponibile = value; OnPropertyChanged("Imponibile"); } }
        private Nullable<decimal> importo;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }
        /// <summary>
        /// The period fields are non-nullable Int16, so a new row holds month 0 and year 0 until
        /// assigned. Nothing here checks that a month lies in 1 to 12 or that the start comes
        /// before the end.
        /// </summary>
        private Int16 meseinizio;
        public Int16 MeseInizio { get => meseinizio; set { meseinizio = value; OnPropertyChanged("MeseInizio"); } }
        private Int16 annoinizio;
        public Int16 AnnoInizio { get => annoinizio; set { annoinizio = value; OnPropertyChanged("AnnoInizio"); } }
        private Int16 mesefine;
        public Int16 MeseFine { get => mesefine; set { mesefine = value; OnPropertyChanged("MeseFine"); } }
        private Int16 annofine;
        public Int16 AnnoFine { get => annofine; set { annofine = value; OnPropertyChanged("AnnoFine"); } }
    }
}
