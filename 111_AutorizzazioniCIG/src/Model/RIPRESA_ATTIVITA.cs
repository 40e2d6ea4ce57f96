/*
 * Groups a TIPO_RIPRESA value with three lists of child records for XmlSerializer. The constructor
 * creates all three ObservableCollection instances, so a new object can be filled through the
 * getters with Add and no null check. ObservableCollection raises change notifications on add,
 * remove and replace, which lets bound views follow edits made to the current instances.
 */
using System.Xml.Serialization;
using System.Xml.Serialization;
using System.Collections.ObjectModel;

namespace AutorizzazioniCIG.Model
{
    public class RIPRESA_ATTIVITA
    {
        /// <summary>
        /// This has no Specified flag, so it is always written, even when left at bridator default.
        /// </summary>
        private TIPO_123 tIPO_RIPRESAField;
        private ObservableCollection<RIPRESA_ATTIVITA_AVVENUTA> rIPRESA_ATTIVITA_AVVENUTAField;
        private ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVA> rIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVAField;
        private ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_COMMESSA> rIPRESA_ATTIVITA_NOTIZIE_COMMESSAField;

        /// <summary>
        /// Creating the lists here means a new instance never returns null from the getters. Only
        /// the setters can replace a list, and they accept null too.
        /// </summary>
        public RIPRESA_ATTIVITA()
        {
            this.rIPRESA_ATTIVITA_NOTIZIE_COMMESSAField = new ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_COMMESSA>();
            this.rIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVAField = new ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVA>();
            this.rIPRESA_ATTIVITA_AVVENUTAField = new ObservableCollection<RIPRESA_ATTIVITA_AVVENUTA>();
        }


        public TIPO_123 TIPO_RIPRESA
        {
            get
            {
                return this.tIPO_RIPRESAField;
            }
            set
            {
                this.tIPO_RIPRESAField = value;
            }
        }

        /// <summary>
        /// The setter replaces the whole collection. Anything bound to the old instance stops
        /// seeing bridator changes.
        /// </summary>
        public ObservableCollection<RIPRESA_ATTIVITA_AVVENUTA> RIPRESA_ATTIVITA_AVVENUTA
        {
            get
            {
                return this.rIPRESA_ATTIVITA_AVVENUTAField;
            }
            set
            {
                this.rIPRESA_ATTIVITA_AVVENUTAField = value;
            }
        }

        /// <summary>
        /// Like the other list setters, this swaps the instance. Items already in the old list are
        /// not carried into the new one.
        /// </summary>
        public ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVA> RIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVA
        {
            get
            {
                return this.rIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVAField;
            }
            set
            {
                this.rIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVAField = value;
            }
        }

        /// <summary>
        /// Items keep the order in which they were added, and the serializer writes them in that
        /// order.
        /// </summary>
        public ObservableCollection<RIPRESA_ATTIVITA_NOTIZIE_COMMESSA> RIPRESA_ATTIVITA_NOTIZIE_COMMESSA
        {
            get
            {
                return this.rIPRESA_ATTIVITA_NOTIZIE_COMMESSAField;
            }
            set
            {
                this.rIPRESA_ATTIVITA_NOTIZIE_COMMESSAField = value;
            }
        }
    }
}
