/*
 * Splits worker notes into two independent lists, one of LAVORATORI_NOTIZIE_Edilizia and one of
 * LAVORATORI_NOTIZIE_Industria, both created empty in the constructor. Nothing ties an entry in
 * one list to the other, and both may hold items at once. The setters replace a list without
 * notifying anyone.
 */
using System.Collections.ObjectModel;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_NOTIZIE
    {
        private ObservableCollection<LAVORATORI_NOTIZIE_Edilizia> lAVORATORI_NOTIZIE_EdiliziaField;

        private ObservableCollection<LAVORATORI_NOTIZIE_Industria> lAVORATORI_NOTIZIE_IndustriaField;

        public LAVORATORI_NOTIZIE()
        {
            lAVORATORI_NOTIZIE_IndustriaField = new ObservableCollection<LAVORATORI_NOTIZIE_Industria>();
            lAVORATORI_NOTIZIE_EdiliziaField = new ObservableCollection<LAVORATORI_NOTIZIE_Edilizia>();
        }

        public ObservableCollection<LAVORATORI_NOTIZIE_Edilizia> LAVORATORI_NOTIZIE_Edilizia
        {
            get
            {
                return this.lAVORATORI_NOTIZIE_EdiliziaField;
            }
            set
            {
                this.lAVORATORI_NOTIZIE_EdiliziaField = value;

            }
        }

        public ObservableCollection<LAVORATORI_NOTIZIE_Industria> LAVORATORI_NOTIZIE_Industria
        {
            get
            {
                return this.lAVORATORI_NOTIZIE_IndustriaField;
            }
            set
            {
                this.lAVORATORI_NOTIZIE_IndustriaField = value;

            }
        }
    }

}
