/*
 * Describes one bookmark as a bindable record. Each setter stores its field and raises a
 * notification carrying the property's name. Because nullable checks are disabled, the string
 * fields start as null without compiler warnings.
 */
#nullable disable


namespace Formulario.Model
{
    /// <summary>
    /// A report field bookmark. NomeTabella and NomeCampo name the source column and TipoCampo
    /// holds bridator type as text.
    /// </summary>
    public class Segnalibri : Libreria.ZENRELORModel
    {
        private int id;

        private string codice;

        private string descrizione;

        private string nomecampo;

        private string nometabella;

        private string tipocampo;

        /// <summary>
        /// Because this is a nullable bool, it has three states: null is kept apart from false and
        /// may mean the value was never set.
        /// </summary>
        private bool? swanagrafica;

        private string modulo;


        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        public string NomeCampo { get => nomecampo; set { nomecampo = value; OnPropertyChanged("NomeCampo"); } }

        public string NomeTabella { get => nometabella; set { nometabella = value; OnPropertyChanged("NomeTabella"); } }

        public string TipoCampo { get => tipocampo; set { tipocampo = value; OnPropertyChanged("TipoCampo"); } }

        /// <summary>
        /// The string passed here keeps the lowercase sw prefix so that it matches the property
        /// name.
        /// </summary>
        public bool? swAnagrafica { get => swanagrafica; set { swanagrafica = value; OnPropertyChanged("swAnagrafica"); } }

        public string Modulo { get => modulo; set { modulo = value; OnPropertyChanged("Modulo"); } }
    }
}
