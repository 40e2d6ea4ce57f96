/*
 * Declares Codice as the primary key of esenzionitassasoggiorno, so each Codice appears once, and
 * stores Percentuale as decimal(5, 2), at most 999.99.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class esenzionitassasoggiorno : IEntityTypeConfiguration<Model.esenzionitassasoggiorno>
    {
        public void Configure(EntityTypeBuilder<Model.esenzionitassasoggiorno> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Codice);
            modelBuilder.Property(x => x.Percentuale).HasPrecision(5, 2);
        }
    }
}
