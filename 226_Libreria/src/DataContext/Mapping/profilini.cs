/*
 * Declares the two one-to-many links from a profilini row, to ceebilancio and to
 * profiliniprospetti, both through the child's IdProfiloNi column.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class profilini : IEntityTypeConfiguration<Libreria.Model.profilini>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.profilini> modelBuilder)
        {

            // Many ceebilancio rows can share one IdProfiloNi, each pointing to a single profilini
            // row.
            modelBuilder.HasMany<Libreria.Model.ceebilancio>(z => z.ceebilancio).
            WithOne(z => z.profilini).
            HasForeignKey(z => z.IdProfiloNi);

            // profiliniprospetti declares the same link from bridator side, so both must keep
            // IdProfiloNi.
            modelBuilder.HasMany<Libreria.Model.profiliniprospetti>(z => z.profiliniprospetti).
            WithOne(z => z.profilini).
            HasForeignKey(z => z.IdProfiloNi);


        }
    }

}
