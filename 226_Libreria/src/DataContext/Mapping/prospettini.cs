/*
 * Declares the two one-to-many links from a prospettini row, to prospettiniesercizio and
 * tassonomianiesercizio rows, both keyed by the child's IdProspetto column.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class prospettini : IEntityTypeConfiguration<Libreria.Model.prospettini>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prospettini> modelBuilder)
        {

            // prospettiniesercizio repeats this link from its own side, so both must keep
            // IdProspetto and the same navigations.
            modelBuilder.HasMany<Libreria.Model.prospettiniesercizio>(z => z.prospettiniesercizio).
            WithOne(z => z.prospettini).
            HasForeignKey(z => z.IdProspetto);

            modelBuilder.HasMany<Libreria.Model.tassonomianiesercizio>(z => z.tassonomianiesercizio).
            WithOne(z => z.prospettini).
            HasForeignKey(z => z.IdProspetto);


        }
    }

}
