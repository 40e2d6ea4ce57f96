/*
 * An empty class with only a parameterless constructor and no state.
 */
using Libreria.ConnectionDBMS;
using Libreria.Utilities;

namespace TfrStorico.DataAccess;

public class TfrStoricoProvider
{
    public TfrStoricoProvider() { }
}
