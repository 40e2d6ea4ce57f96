using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps each reminder to bridator agenda entry through IdAgenda; an agenda entry can hold several
    /// reminders.
    /// </summary>
    public class promemoria : IEntityTypeConfiguration<Libreria.Model.promemoria>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.promemoria> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.agenda>(z => z.agenda).
            WithMany(z => z.promemoria).
            HasForeignKey(z => z.IdAgenda);


        }
    }

}
