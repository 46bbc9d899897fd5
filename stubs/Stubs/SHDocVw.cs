// Stand-in for Internet Explorer, which Form1 sends to a page before each send. It opens no
// browser and touches no network: Navigate only records the address, and Quit does nothing.
namespace SHDocVw
{
    public class InternetExplorer
    {
        public bool Visible { get; set; }

        public string Address { get; private set; }

        public void Navigate(string URL)
        {
            Address = URL;
        }

        // No browser was started, so there is nothing to end.
        public void Quit()
        {
        }
    }
}
