/*
 * Bindable link row holding three integer ids, Id, IdQualifica and IdRitenuta, with no references
 * to the objects they name. Each setter stores the id and then raises OnPropertyChanged; all three
 * default to 0 and none is checked.
 */
namespace CalcoloCedolini.Model
{
    public class Qualificheenti : Libreria.ZENRELORModel
    {
        private int id;
        private int idqualifica;
        private int idritenuta;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        public int IdQualifica
        {
            get
            {
                return idqualifica;
            }

            set
            {
                idqualifica = value;
                OnPropertyChanged(nameof(IdQualifica));
            }
        }

        public int IdRitenuta
        {
            get
            {
                return idritenuta;
            }

            set
            {
                idritenuta = value;
                OnPropertyChanged(nameof(IdRitenuta));
            }
        }
    }
}
