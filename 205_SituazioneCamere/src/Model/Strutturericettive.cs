/*
 * Describes one accommodation structure that the user can choose in SituazioneCamereVVM. The
 * provider's CaricaStrutture returns these, the first one becomes the default, and the printout
 * uses the chosen structure's Id as the query key and its Descrizione in the first report heading.
 * Each setter raises the inherited OnPropertyChanged with its property name.
 */
using System;
using Libreria;
namespace SituazioneCamere.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        /// <summary>
        /// StampaDati passes this value to GetDatiStampa, so it must match the key the provider
        /// expects.
        /// </summary>
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private string tipoesercizio;
        public string TipoEsercizio { get { return tipoesercizio; } set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); } }

        private string categoria;
        public string Categoria { get { return categoria; } set { categoria = value; OnPropertyChanged("Categoria"); } }

        /// <summary>
        /// IdAzienda is a Nullable short and CodiceAzienda is a non-nullable int. They are two
        /// separate backing fields, and setting one never updates the other. The same holds for
        /// IdAttivita and CodiceAttivita.
        /// </summary>
        private Nullable<short> idazienda;
        public Nullable<short> IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }

        private Nullable<int> idattivita;
        public Nullable<int> IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }

        private string comunesede;
        public string ComuneSede { get { return comunesede; } set { comunesede = value; OnPropertyChanged("ComuneSede"); } }

        private int codiceazienda;
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }

        private int codiceattivita;
        public int CodiceAttivita { get { return codiceattivita; } set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); } }

        private string provinciasede;
        public string ProvinciaSede { get { return provinciasede; } set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }

        private string codiceinvioistat;
        public string CodiceInvioIstat { get { return codiceinvioistat; } set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); } }

        private string indirizzosede;
        public string IndirizzoSede { get { return indirizzosede; } set { indirizzosede = value; OnPropertyChanged("IndirizzoSede"); } }

        /// <summary>
        /// The explicit empty constructor keeps a public parameterless constructor available, which
        /// object initializers and collection loading rely on.
        /// </summary>
        public Strutturericettive() { }
    }
}
