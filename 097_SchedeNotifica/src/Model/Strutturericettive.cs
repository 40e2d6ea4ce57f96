/*
 * Holds one accommodation facility's settings for binding in the UI: its identity and description,
 * its classification, company and activity links, the municipality and province of its seat, and
 * login data for outside services. Unlike the booking models it does not implement IDataErrorInfo,
 * so a binding gets no per-field messages from it.
 */
using GestioneAnagrafica.Model;

namespace SchedeNotifica.Model
{
    /// <summary>
    /// Accommodation facility record. Bridator setters store the value and raise change notification,
    /// and run no validation.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set { tipoesercizio = value; OnPropertyChanged(nameof(TipoEsercizio)); }
        }

        public string Categoria
        {
            get { return categoria; }
            set { categoria = value; OnPropertyChanged(nameof(Categoria)); }
        }

        /// <summary>
        /// A nullable short, while CodiceAzienda below is a non-nullable int; they are separate
        /// values and nothing here keeps them consistent. IdAttivita and CodiceAttivita are paired
        /// the same way.
        /// </summary>
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged(nameof(IdAzienda)); }
        }

        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged(nameof(IdAttivita)); }
        }

        public string ComuneSede
        {
            get { return comunesede; }
            set { comunesede = value; OnPropertyChanged(nameof(ComuneSede)); }
        }

        /// <summary>
        /// Defaults to 0 when never set, since int has no null state; the same holds for
        /// CodiceAttivita.
        /// </summary>
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set { codiceazienda = value; OnPropertyChanged(nameof(CodiceAzienda)); }
        }

        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged(nameof(CodiceAttivita)); }
        }

        public string ProvinciaSede
        {
            get { return provinciasede; }
            set { provinciasede = value; OnPropertyChanged(nameof(ProvinciaSede)); }
        }

        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged(nameof(CodiceInvioIstat)); }
        }

        public string CodiceCatastaleSede
        {
            get { return codicecatastalesede; }
            set { codicecatastalesede = value; OnPropertyChanged(nameof(CodiceCatastaleSede)); }
        }

        /// <summary>
        /// PSWSUtente, PSWSPassword, PSWSWsKey, UsernameZtl and PasswordZtl are plain string
        /// properties that raise change notification like every other property.
        /// </summary>
        public string PSWSUtente
        {
            get { return pswsutente; }
            set { pswsutente = value; OnPropertyChanged(nameof(PSWSUtente)); }
        }

        public string PSWSPassword
        {
            get { return pswspassword; }
            set { pswspassword = value; OnPropertyChanged(nameof(PSWSPassword)); }
        }

        public string PSWSWsKey
        {
            get { return pswswskey; }
            set { pswswskey = value; OnPropertyChanged(nameof(PSWSWsKey)); }
        }
        [Libreria.LunghezzaMax(20)]
        public string UsernameZtl
        {
            get { return usernameztl; }
            set { usernameztl = value; OnPropertyChanged(nameof(UsernameZtl)); }
        }
        [Libreria.LunghezzaMax(20)]
        public string PasswordZtl
        {
            get { return passwordztl; }
            set { passwordztl = value; OnPropertyChanged(nameof(PasswordZtl)); }
        }

        /// <summary>
        /// Nullable bool, so a binding sees three distinct states: null, true and false.
        /// </summary>
        public bool? swPSAppartamenti
        {
            get { return swpsappartamenti; }
            set { swpsappartamenti = value; OnPropertyChanged(nameof(swPSAppartamenti)); }
        }

        #region Private fields

        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        private string codicecatastalesede;
        private string pswsutente;
        private string pswspassword;
        private string pswswskey;
        private string usernameztl;
        private string passwordztl;
        private bool? swpsappartamenti;

        #endregion
    }
}
