/*
 * Stand-in for the framework's installutil, which cannot be had here: Mono's installutil passes
 * no /NAME=value parameters and gives the installers no Context. Like the framework's tool it
 * runs every installer class marked RunInstaller(True) in the assembly, with the parameters in
 * its InstallContext.
 *   InstallUtil.exe [/NAME=value ...] <assembly>   Install, then Commit
 *   InstallUtil.exe /u <assembly>                  Uninstall
 */
namespace InstallUtil
{
    using System;
    using System.Collections;
    using System.ComponentModel;
    using System.Configuration.Install;
    using System.Linq;
    using System.Reflection;

    public static class Program
    {
        public static int Main(string[] args)
        {
            bool uninstall = args.Contains("/u");
            var context = new InstallContext();
            foreach (string arg in args.Where(a => a.StartsWith("/") && a.Contains("=")))
            {
                int eq = arg.IndexOf('=');
                context.Parameters[arg.Substring(1, eq - 1)] = arg.Substring(eq + 1);
            }
            Assembly assembly = Assembly.LoadFrom(args.Last());
            foreach (Type type in assembly.GetTypes().Where(t => t.IsSubclassOf(typeof(Installer))))
            {
                var run = (RunInstallerAttribute)Attribute.GetCustomAttribute(type, typeof(RunInstallerAttribute));
                if (run == null || !run.RunInstaller) continue;
                var installer = (Installer)Activator.CreateInstance(type);
                installer.Context = context;
                var state = new Hashtable();
                if (uninstall)
                {
                    installer.Uninstall(state);
                }
                else
                {
                    installer.Install(state);
                    installer.Commit(state);
                }
                Console.WriteLine((uninstall ? "Uninstalled " : "Installed ") + type.FullName);
            }
            return 0;
        }
    }
}
