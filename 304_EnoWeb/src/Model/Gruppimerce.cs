/*
 * A goods group that can point to a parent group through IdParent. Each setter stores its backing
 * field and then calls the inherited OnPropertyChanged with the property's name.
 */
using Libreria;
using LibreriaMagazzino;
using System.ComponentModel.DataAnnotations;

namespace EnoWeb.Model
{
    public class Gruppimerce : ZENRELORModel
    {
        private int _Id;
        private string _Descrizione;
        private int? _IdParent;
        private string _Sigla;
        private int? _EnowebIdCategoria;
        private int? _EnowebIdBicchiere;

        public int Id
        {
            get { return _Id; }
            set { _Id = value; OnPropertyChanged("Id");}
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return _Descrizione; }
            set { _Descrizione = value; OnPropertyChanged("Descrizione");}
        }
        
        /// <summary>
        /// IdParent is nullable, and null marks a group with no parent. The setter stores any value
        /// without checking it against existing groups.
        /// </summary>
        public int? IdParent
        {
            get { return _IdParent; }
            set { _IdParent = value;OnPropertyChanged("IdParent"); }
        }

        [LunghezzaMax(5)]
        public string Sigla
        {
            get { return _Sigla; }
            set { _Sigla = value; OnPropertyChanged("Sigla"); }
        }

        /// <summary>
        /// The two Enoweb ids are independent nullable values, so either one can be set while the
        /// other stays null.
        /// </summary>
        public int? EnowebIdCategoria
        {
            get { return _EnowebIdCategoria; }
            set { _EnowebIdCategoria = value; OnPropertyChanged("EnowebIdCategoria"); }
        }

        public int? EnowebIdBicchiere
        {
            get { return _EnowebIdBicchiere; }
            set { _EnowebIdBicchiere = value; OnPropertyChanged("EnowebIdBicchiere"); }
        }

    }
}
