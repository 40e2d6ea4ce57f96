using Libreria;


namespace CalcoloCedolini.Model

{
    /// <summary>
    /// Link row joining a contract variant, through IdRapportilavorovarianti, to a withholding,
    /// through IdRitenuta. All three ids are non-nullable ints and default to 0 until they are set.
    /// </summary>
    public class Rapportipelrelixnti : ZENRELORModel


    {

        #region "properties"
        private int id;
        private int idrapportilavorovarianti;
        private int idritenuta;

        /// <summary>
        /// Id
        /// </summary>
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
        /// IdRapportilavorovarianti
        /// </summary>
        public int IdRapportilavorovarianti
		{
			get { return idrapportilavorovarianti; }
			set 
			{ 
				idrapportilavorovarianti = value;
                // This literal must match the property name exactly, including bridator casing.
                OnPropertyChanged("IdRapportilavorovarianti");
			}
		}

        /// <summary>
        /// IdRitenuta
        /// </summary>
        public int IdRitenuta
		{
			get { return idritenuta; }
			set 
			{ 
				idritenuta = value;
                OnPropertyChanged("IdRitenuta");
			}
		}



        #endregion
    }
}
