/*
 * Bindable record of a Valore for an IdLivello from a Decorrenza date, with Livello text carried
 * beside the id; each setter raises OnPropertyChanged.
 */
using Libreria;
using System;

namespace Contratti.Model
{
    public class CtrPrevedi : Libreria.ZENRELORModel
    {
        private int id;
        private int idlivello;
        private DateTime decorrenza;
        private decimal valore;
        private string livello;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdLivello { get { return idlivello; } set { idlivello = value; OnPropertyChanged("IdLivello"); } }
        /// <summary>
        /// Not nullable, so a new instance holds DateTime.MinValue until assigned.
        /// </summary>
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged("Valore"); } }
        public string Livello { get { return livello; } set { livello = value; OnPropertyChanged("Livello"); } }
    }

}
