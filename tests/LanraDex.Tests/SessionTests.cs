/*
 * Tests an SMTP session created through its COM ProgId. They check event order while sending to a
 * local server, error handling when nothing listens, saving to an .eml file, and how event sinks
 * are added, removed and released. NewSession fills in server, sender, recipient, subject and
 * text. The port comes from a MailServer, from FreePort, or is 25 in tests that never call
 * SendEmail.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Runtime.InteropServices;
using Microsoft.VisualBasic;
using Xunit;

namespace LanraDex.Tests
{
    /// <summary>
    /// A session made by its ProgId, with its events carried by LanraDex's event provider and
    /// sink helpers.
    /// </summary>
    public class SessionTests
    {
        private static SMTP NewSession(int port)
        {
            var session = (SMTP)Interaction.CreateObject("LanraDex.SMTP");
            session.Server = "127.0.0.1";
            session.Port = port;
            session.MailFrom = "from@example.com";
            session.SendTo = "to@example.com";
            session.MessageSubject = "Hello";
            session.MessageText = "Plain news";
            return session;
        }

        /// <summary>
        /// The returned port had no listener a moment ago, so a send to it is expected to fail to
        /// connect.
        /// </summary>
        private static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return port;
        }

        [Fact]
        public void SendRaisesConnectSendAndCloseInOrder()
        {
            using (var server = new MailServer())
            {
                SMTP session = NewSession(server.Port);
                var seen = new List<string>();
                session.add_ConnectSMTP(() => seen.Add("connect"));
                session.add_SendSMTP(() => seen.Add("send"));
                session.add_CloseSMTP(() => seen.Add("close"));
                session.add_StatusChanged(status => seen.Add(status));
                session.SendEmail();
                // Status changes land in the same list, so only the three connection events are
                // picked out to check their order, while the very last entry must still be the
                // closing status.
                Assert.Equal(new[] { "connect", "send", "close" }, seen.Where(e => e == "connect" || e == "send" || e == "close"));
                Assert.Equal("SMTP connection closed", seen.Last());
                Assert.Equal("SMTP connection closed", session.Status);
                Assert.Contains("Subject: Hello", server.Messages().Single());
            }
        }

        [Fact]
        public void ErrorDescriptionRewrittenByAHandlerBecomesTheStatus()
        {
            SMTP session = NewSession(FreePort());
            // Description arrives by ref, and the test expects the rewritten text to become Status
            // once the send fails; with RaiseError set, the same failure must throw instead.
            session.add_ErrorSMTP((short number, ref string description) => description = "rewritten: " + description);
            session.SendEmail();
            Assert.StartsWith("rewritten: ", session.Status);
            session.RaiseError = true;
            Assert.ThrowsAny<Exception>(() => session.SendEmail());
        }

        [Fact]
        public void SaveToEmlWritesTheMessageAndRaisesMessageSaved()
        {
            SMTP session = NewSession(25);
            string file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".eml");
            int saved = 0;
            session.add_MessageSaved(() => saved++);
            session.SaveToEML(file);
            Assert.Equal(1, saved);
            Assert.Contains("To: to@example.com", File.ReadAllText(file));
            Assert.Contains("Plain news", File.ReadAllText(file));
        }

        [Fact]
        public void EachAddNeedsItsOwnRemoveAndOthersStayAdvised()
        {
            SMTP session = NewSession(25);
            int twice = 0, other = 0;
            // One delegate instance is added twice below so that removals can be counted against
            // it.
            __SMTP_StatusChangedEventHandler counted = status => twice++;
            // Removing before any sink was added changes nothing, for each of the six events.
            session.remove_MessageSaved(() => { });
            session.remove_ErrorSMTP((short number, ref string description) => { });
            session.remove_StatusChanged(counted);
            session.remove_CloseSMTP(() => { });
            session.remove_SendSMTP(() => { });
            session.remove_ConnectSMTP(() => { });
            session.add_StatusChanged(counted);
            session.add_StatusChanged(counted);
            session.add_StatusChanged(status => other++);
            // Both additions of counted run, plus the other handler, so twice becomes 2.
            session.Status = "one";
            Assert.Equal(2, twice);
            // One remove drops only one of the two additions, so "two" runs counted once more,
            // giving 3.
            session.remove_StatusChanged(counted);
            session.Status = "two";
            Assert.Equal(3, twice);
            // After the second remove, "three" leaves twice at 3, while other, never removed, has
            // run for all three statuses.
            session.remove_StatusChanged(counted);
            session.Status = "three";
            Assert.Equal(3, twice);
            Assert.Equal(3, other);
        }

        [Fact]
        public void DisposingTheProviderUnadvisesEverySink()
        {
            var session = (SMTP)Interaction.CreateObject("LanraDex.SMTP");
            // The provider type is read from the ComEventInterface attribute and built around the
            // session, so its Dispose can be tested on its own.
            Type type = typeof(__SMTP_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
            var provider = (__SMTP_Event)Activator.CreateInstance(type, session);
            int raised = 0;
            provider.add_StatusChanged(status => raised++);
            provider.add_StatusChanged(status => raised++);
            ((IDisposable)provider).Dispose();
            session.Status = "after";
            Assert.Equal(0, raised);
        }
    }
}
