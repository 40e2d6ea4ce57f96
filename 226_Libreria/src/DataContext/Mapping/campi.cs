/*
 * Configure adds no keys, relationships or column settings for campi, so this class leaves the
 * entity's model unchanged; its three regions hold no code.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class campi : IEntityTypeConfiguration<Libreria.Model.campi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.campi> modelBuilder)
        {
            #region Modello

            #endregion;

            #region Navigation Property

            #endregion;

            #region Proprietà di Database
            #endregion;

        }
    }

}
