using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;


namespace GestioneAnagrafica.DataAccess
{
    public static partial class RicercaSedeProvider
    {
        public static string NomeDLL = "GestioneAnagrafica";


        /// <summary>
        /// GetSedi is declared in another part of this partial class; the filter runs in memory
        /// after all sites of the company are loaded.
        /// </summary>
        internal static IEnumerable<Sedi> GetSediFiltrate(short codiceazienda, string StringaVaiA)
        {
          // Case-insensitive substring match on the description; a null description or search
          // string throws while the sequence is enumerated.
          return GetSedi(codiceazienda).Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
        }

    }
}
