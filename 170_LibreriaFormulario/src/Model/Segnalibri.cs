/*
 * Holds one template bookmark as a model that reports changes: a code plus table, field, type and
 * module details. Each setter stores its value and then calls the base class's OnPropertyChanged
 * with the property's name as a string literal. In the form filler only Codice is set, from the
 * [#...#] text; NomeTabella decides whether a computed label is used, and a TipoCampo of
 * "DateTime" selects date formatting.
 */
using Libreria;

namespace LibreriaFormulario.Model
{
    /// <summary>
    /// Inherits OnPropertyChanged from ZENRELORModel; bookmarks built by the form filler leave each
    /// member except Codice at its default.
    /// </summary>
    public class Segnalibri : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string nomecampo;
        private string nometabella;
        private string tipocampo;
        private bool? swanagrafica;
        private string modulo;

        public int Id
        {
            get
            {
                return this.id;
            }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }
        public string Codice
        {
            get
            {
                return this.codice;
            }
            set
            {
                this.codice = value;
                this.OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get
            {
                return this.descrizione;
            }
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }
        public string NomeCampo
        {
            get
            {
                return this.nomecampo;
            }
            set
            {
                this.nomecampo = value;
                this.OnPropertyChanged("NomeCampo");
            }
        }
        public string NomeTabella
        {
            get
            {
                return this.nometabella;
            }
            set
            {
                this.nometabella = value;
                this.OnPropertyChanged("NomeTabella");
            }
        }
        public string TipoCampo
        {
            get
            {
                return this.tipocampo;
            }
            set
            {
                this.tipocampo = value;
                this.OnPropertyChanged("TipoCampo");
            }
        }
        public bool? swAnagrafica
        {
            get
            {
                return this.swanagrafica;
            }
            set
            {
                this.swanagrafica = value;
                // The name passed must match the property exactly, including its lowercase s, so
                // renaming a property means changing this string too.
                this.OnPropertyChanged("swAnagrafica");
            }
        }
        public string Modulo
        {
            get
            {
                return this.modulo;
            }
            set
            {
                this.modulo = value;
                this.OnPropertyChanged("Modulo");
            }
        }
    }
}
