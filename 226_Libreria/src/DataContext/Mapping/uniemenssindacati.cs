/*
 * Maps uniemenssindacati for Entity Framework Core, attaching each row to one uniemensazienda row
 * through IdUniemensAzienda; the company side lists them in its uniemenssindacati collection.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenssindacati : IEntityTypeConfiguration<Libreria.Model.uniemenssindacati>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenssindacati> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensazienda)
                .WithMany(z => z.uniemenssindacati)
                .HasForeignKey(z => z.IdUniemensAzienda);
        }
    }
}
