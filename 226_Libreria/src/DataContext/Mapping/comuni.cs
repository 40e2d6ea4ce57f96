/*
 * Configures the comuni entity for EF Core with CodiceCatastale as primary key. The sedienti and
 * irpefcomunale tables refer to it through IdComune and CodiceComune, each as a one-to-many
 * relation.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class comuni: IEntityTypeConfiguration<Libreria.Model.comuni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.comuni> modelBuilder)
        {
            modelBuilder.HasKey(z => z.CodiceCatastale);
            modelBuilder.HasMany(z => z.sedienti).WithOne(z => z.comuni).HasForeignKey(z => z.IdComune);
            modelBuilder.HasMany(z => z.irpefcomunale).WithOne(z => z.comuni).HasForeignKey(z => z.CodiceComune);
        }
    }
}
