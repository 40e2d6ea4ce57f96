/*
 * Holds one row of general payroll settings: an Id, seven nullable CodPres codes and a nullable
 * ElementoScatti. Each setter stores the value and then calls OnPropertyChanged with the
 * property's own name as a string literal, so the literal has to match if a property is renamed.
 * The class only carries the values; nothing here checks that the codes differ from one another.
 */
using Libreria;


namespace CalcoloCedolini.Model
{
    public class Dgpaghe : ZENRELORModel
    {
		private int id;
        /// <summary>
        /// Every code is nullable, so an unset code reads null rather than 0.
        /// </summary>
        private int? codpresfestivitagoduta;
        private int? codpresfestivitanongoduta;
        private int? codpreslavorofestivo;
        private int? codpreslavorodomenicale;
        private int? codpresriposo;
		private int? codpresextra;
        private int? codpresassenzeedili;
        private int? elementoscatti;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Goduta and NonGoduta are separate codes; setting one leaves the other unchanged.
        /// </summary>
        public int? CodPresFestivitaGoduta
        {
            get { return codpresfestivitagoduta; }

            set
            {
                codpresfestivitagoduta = value;
                OnPropertyChanged("CodPresFestivitaGoduta");
            }
        }

        public int? CodPresFestivitaNonGoduta
        {
            get { return codpresfestivitanongoduta; }

            set
            {
                codpresfestivitanongoduta = value;
                OnPropertyChanged("CodPresFestivitaNonGoduta");
            }
        }

        public int? CodPresLavoroFestivo
        {
            get { return codpreslavorofestivo; }

            set
            {
                codpreslavorofestivo = value;
                OnPropertyChanged("CodPresLavoroFestivo");
            }
        }

        public int? CodPresLavoroDomenicale
        {
            get { return codpreslavorodomenicale; }

            set
            {
                codpreslavorodomenicale = value;
                OnPropertyChanged("CodPresLavoroDomenicale");
            }
        }

        public int? CodPresRiposo
        {
            get { return codpresriposo; }

            set
            {
                codpresriposo = value;
                OnPropertyChanged("CodPresRiposo");
            }
        }

        public int? CodPresExtra
        {
            get { return codpresextra; }

            set
            {
                codpresextra = value;
                OnPropertyChanged("CodPresExtra");
            }
        }

        public int? CodPresAssenzeEdili
        {
            get { return codpresassenzeedili; }

            set
            {
                codpresassenzeedili = value;
                OnPropertyChanged("CodPresAssenzeEdili");
            }
        }

        /// <summary>
        /// ElementoScatti is nullable like the codes, so a missing element stays null instead of
        /// reading as id 0.
        /// </summary>
        public int? ElementoScatti
        {
            get { return elementoscatti; }

            set
            {
                elementoscatti = value;
                OnPropertyChanged("ElementoScatti");
            }
        }
    }
}
