/*
 * A department with a description and three optional Enoweb links. Each property stores its
 * backing field and then calls the inherited OnPropertyChanged with its own name.
 */
using Libreria;
using LibreriaMagazzino;

namespace EnoWeb.Model
{
    public class Reparti : ZENRELORModel
    {
        private int _Id;
        private string _Descrizione;
        private int? _EnowebIdListino;
        private int? _EnowebIdDeposito;
        private int? _EnowebIdCausale;

        /// <summary>
        /// Id is a non-nullable int, so a new department starts with 0 until a value is assigned.
        /// </summary>
        public int Id
        {
            get { return _Id; }
            set { _Id = value; OnPropertyChanged("Id");}
        }

        /// <summary>
        /// Descrizione carries LunghezzaMax(50), but the setter stores the string unchecked, so its
        /// length is not enforced here.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return _Descrizione; }
            set { _Descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Each of these three ids is null until the department is mapped, and each can be mapped
        /// on bridator own.
        /// </summary>
        public int? EnowebIdListino
        {
            get { return _EnowebIdListino; }
            set { _EnowebIdListino = value; OnPropertyChanged("EnowebIdListino"); }
        }

        public int? EnowebIdDeposito
        {
            get { return _EnowebIdDeposito; }
            set { _EnowebIdDeposito = value; OnPropertyChanged("EnowebIdDeposito"); }
        }

        public int? EnowebIdCausale
        {
            get { return _EnowebIdCausale; }
            set { _EnowebIdCausale = value; OnPropertyChanged("EnowebIdCausale"); }
        }
    }
}
