/*
 * Configures one relationship for interni: each row refers to a risorse parent through IdRisorsa,
 * and that parent lists its rows in its interni collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class interni : IEntityTypeConfiguration<Libreria.Model.interni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.interni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.risorse)
                .WithMany(z => z.interni)
                .HasForeignKey(z => z.IdRisorsa);


        }
    }
}
