using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

namespace Dorvodor.Registration.Gui.Tests
{
    /// <summary>
    /// Runs form code on its own STA thread with a 50 ms WinForms timer on that thread, which
    /// answers every message box (recording its text) and shows every other open form to OnTick,
    /// so no dialog hangs a run (the C# counterpart of the VB tests' UiRunner). OnTick may act
    /// on a form more than once before it closes: it keeps its own state.
    /// </summary>
    internal class UiRunner
    {
        public readonly List<string> Messages = new List<string>();
        /// <summary>The button each message box is closed with.</summary>
        public DialogResult Answer = DialogResult.OK;
        public Action<Form> OnTick;
        private Exception tickFailure;

        public void Run(Action action, int timeoutSeconds = 20)
        {
            Exception failure = null;
            Thread thread = new Thread(() =>
            {
                System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer() { Interval = 50 };
                timer.Tick += Tick;
                timer.Start();
                try
                {
                    action();
                }
                catch (Exception e)
                {
                    failure = e;
                }
                finally
                {
                    timer.Stop();
                    timer.Dispose();
                }
            });
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            if (!thread.Join(timeoutSeconds * 1000))
            {
                throw new TimeoutException("UI code did not finish");
            }
            if (failure != null || tickFailure != null)
            {
                throw new Exception("UI code failed", tickFailure ?? failure);
            }
        }

        private void Tick(object sender, EventArgs e)
        {
            foreach (Form form in Application.OpenForms.Cast<Form>().ToList())
            {
                if (form.GetType().Name == "MessageBoxForm")
                {
                    FieldInfo textField = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                    Messages.Add((string)textField.GetValue(form));
                    form.DialogResult = Answer;
                }
                else if (OnTick != null && form.Visible)
                {
                    // Queued, not called: Mono's timer ticks no more while a tick handler waits
                    // on a dialog that OnTick opens.
                    form.BeginInvoke(new Action(() =>
                    {
                        try
                        {
                            OnTick(form);
                        }
                        catch (Exception ex)
                        {
                            // Kept for Run to throw; the thread's forms close so it ends.
                            tickFailure = tickFailure ?? ex;
                            Application.ExitThread();
                        }
                    }));
                }
            }
        }

        /// <summary>The named control of a form.</summary>
        public static T Find<T>(Form form, string name) where T : Control
        {
            return (T)form.Controls.Find(name, true).Single();
        }

        /// <summary>Clicks a button, or a picture box (the wizard's arrows).</summary>
        public static void Click(Form form, string name)
        {
            Control control = Find<Control>(form, name);
            typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(control, new object[] { EventArgs.Empty });
        }
    }
}
