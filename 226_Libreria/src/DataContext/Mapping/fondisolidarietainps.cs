/*
 * Makes Id the key of fondisolidarietainps and links its contribution rows through IdFondo, the
 * same link fondisolidarietainpscontributi declares from its own end.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class fondisolidarietainps : IEntityTypeConfiguration<Model.fondisolidarietainps>
    {
        public void Configure(EntityTypeBuilder<Model.fondisolidarietainps> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Id);
            modelBuilder
                .HasMany(z => z.fondisolidarietainpscontributi)
                .WithOne(z => z.fondisolidarietainps)
                .HasForeignKey(z => z.IdFondo);
        }
    }
}
