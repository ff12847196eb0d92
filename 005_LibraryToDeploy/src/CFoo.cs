/*
 * Exposes one class whose Bar method returns its argument, null included.
 */
namespace LibraryToDeploy
{
    public class CFoo
    {
        public CFoo()
        {
        }

        public string Bar(string Value)
        {
            return (Value);
        }
    }
}
