using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace Libreria.Tests
{
    /// <summary>
    /// Every job reads and writes through these contexts: their model (entities, keys, both sides
    /// of each relationship, decimal precisions) is built without opening a connection.
    /// </summary>
    public class ModelloDatiTests
    {
        [Theory]
        [InlineData(typeof(LibreriaDBContext))]
        [InlineData(typeof(LibreriaSystemContext))]
        [InlineData(typeof(LibreriaFilesContext))]
        public void IlModelloDelContestoSiCostruisce(Type contesto)
        {
            using var db = (DbContext)Activator.CreateInstance(contesto);

            var model = db.Model;

            Assert.NotEmpty(model.GetEntityTypes());
            foreach (var entita in model.GetEntityTypes())
                Assert.NotNull(entita.FindPrimaryKey());
        }

        [Fact]
        public void LeRelazioniDiCliforUsanoLaSuaChiave()
        {
            using var db = new LibreriaDBContext();

            var clifor = db.Model.FindEntityType(typeof(Model.clifor));
            var agenti = db.Model.FindEntityType(typeof(Model.agenti));
            var fk = agenti.GetForeignKeys().Single(f => f.PrincipalEntityType == clifor);

            Assert.Equal("IdClifor", fk.Properties.Single().Name);
            Assert.Equal(clifor.FindPrimaryKey(), fk.PrincipalKey);
        }
    }
}
