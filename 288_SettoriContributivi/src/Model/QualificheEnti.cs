/*
 * Links one qualification (IdQualifica) to one withholding body, which is held both as the key
 * IdRitenuta and as the loaded Ritenuteenti object in Ente; these rows fill Qualifiche.ListaEnti.
 */
using Libreria;

namespace SettoriContributivi.Model
{
   public class QualificheEnti:ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idqualifica;

        public int IdQualifica
        {
            get { return idqualifica; }
            set { idqualifica = value; OnPropertyChanged("IdQualifica"); }
        }
        private int idritenuta;

        public int IdRitenuta
        {
            get { return idritenuta; }
            set { idritenuta = value; OnPropertyChanged("IdRitenuta"); }
        }
        private Ritenuteenti ente;

        /// <summary>
        /// Set separately from IdRitenuta, and the class never keeps Ente.Id and IdRitenuta equal.
        /// </summary>
        public Ritenuteenti Ente
        {
            get { return ente; }
            set { ente = value; OnPropertyChanged("Ente"); }
        }

    }
}
