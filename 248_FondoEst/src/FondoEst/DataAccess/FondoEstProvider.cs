namespace FondoEst.DataAccess
{
    using System.Linq;
    using System.Text;
    using Libreria;
    using GestioneAnagrafica.Model;
    using Libreria.Class;
    using Libreria.Model;
    using Libreria.DataContext;
    using Libreria.GestioneTabelle;
    using Libreria.SWTypes;
    using LibreriaPaghe.Model;

    public class FondoEstProvider
    {
        public FondoEstProvider()
        {
        }

        /// <summary>
        /// Builds a bank label as name, a space, then branch.
        /// </summary>
        private string getdescrizionebanca(int abi, int cab)
        {
            StringBuilder res = new StringBuilder();
            using (var datifile = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Bank name from the ABI code alone; it is skipped when the code is not in the
                // table.
                var abiinfo = datifile.tababi.FirstOrDefault(x => x.Abi == abi);
                if (abiinfo != null)
                    res.Append(abiinfo.Descrizione).Append(" ");
                // Branch needs both ABI and CAB, so the branch name can appear without the bank
                // name, or neither; unknown codes give an empty string.
                var cabinfo = datifile.tababicab.FirstOrDefault(x => x.Abi == abi && x.Cab == cab);
                if (cabinfo != null)
                    res.Append(cabinfo.Filiale);
            }
            return res.ToString();
        }
    }
}
