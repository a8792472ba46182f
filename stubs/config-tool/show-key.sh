#!/bin/bash
# Stand-in for looking at the DVB config tool's settings: prints the values of
# HKEY_CURRENT_USER\Software\VelviBex\DVBCineConfig\TransponderLists\ in Mono's
# registry, one "name = value" a line, sorted by name; a string array (such as
# "Preset", stored as REG_MULTI_SZ) is printed joined with ", ". Exits 1 if the key
# does not exist.
set -euo pipefail
csharp -e '
var k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(@"Software\VelviBex\DVBCineConfig\TransponderLists\");
if (k == null) { System.Console.Error.WriteLine("key not found"); System.Environment.Exit(1); }
var names = k.GetValueNames();
System.Array.Sort(names, System.StringComparer.Ordinal);
foreach (var n in names) {
    var v = k.GetValue(n);
    var a = v as string[];
    System.Console.WriteLine(n + " = " + (a != null ? string.Join(", ", a) : System.Convert.ToString(v)));
}
k.Close();'
