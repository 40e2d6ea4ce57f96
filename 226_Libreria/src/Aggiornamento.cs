/*
 * Object model for an XML update description, shaped for XmlSerializer. An Aggiornamento carries
 * its release as an attribute and a list of Modulo elements. Each Modulo has a name attribute and
 * lists of Titolo and Allegato entries, and each of these has four attributes and a list of Rigo
 * lines.
 */
using System.Collections.ObjectModel;
using System.Xml.Serialization;

namespace Libreria
{
    public class Aggiornamento
    {
        private string release;
        private ObservableCollection<Modulo> moduli;

        [XmlAttribute]
        public string Release { get { return release; } set { release = value; } }

        public ObservableCollection<Modulo> Moduli { get { return moduli; } set { moduli = value; } }

    }

    public class Modulo
    {
        private string nome;
        private ObservableCollection<Titolo> titoli;
        private ObservableCollection<Allegato> allegati;

        [XmlAttribute]
        public string Nome { get { return nome; } set { nome = value; } }
        public ObservableCollection<Titolo> Titoli { get { return titoli; } set { titoli = value; } }
        public ObservableCollection<Allegato> Allegati { get { return allegati; } set { allegati = value; } }
    }

    public class Titolo
    {
        private ObservableCollection<Rigo> righe;

        [XmlAttribute]
        public string LicenzaUso { get; set; }
        [XmlAttribute]
        public string Framework { get; set; }
        [XmlAttribute]
        public string Descrizione { get; set; }
        [XmlAttribute]
        public string Tipo { get; set; }
        public ObservableCollection<Rigo> Righe { get { return righe; } set { righe = value; } }
    }
    /// <summary>
    /// Adds no members, so an attachment serializes with exactly the same attributes and lines as a
    /// Titolo.
    /// </summary>
    public class Allegato : Titolo
    {
    }
    public class Rigo
    {
        /// <summary>
        /// Without XmlAttribute this property is written as a child element, unlike the
        /// attribute-based names above.
        /// </summary>
        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; } }
    }

}
