namespace CondominiMovimenti.Model
{
    /// <summary>
    /// The suppliers, collection types, sharing tables, fee types and units that the screen lists:
    /// the libraries' and 164_Condomini's records under the names this part uses.
    /// </summary>
    public class Clifor : LibreriaMagazzino.Model.Clifor { }
    public class Tipiincassi : LibreriaHotel.Model.Tipiincassi { }
    public class Condominitabelle : global::Condomini.Model.Condominitabelle { }
    public class Condominiquote : global::Condomini.Model.Condominiquote { }
    public class Condomini : global::Condomini.Model.Condomini
    {
        private string scala;
        /// <summary>
        /// Code of the unit's stair, read beside the unit for the MP detail.
        /// </summary>
        public string Scala
        { get { return scala; } set { scala = value; OnPropertyChanged("Scala"); } }
    }
}
