#!/bin/bash
# Stand-in for the installer of the DVB config tool: when installed, it creates the
# registry key HKEY_CURRENT_USER\Software\VelviBex\DVBCineConfig\TransponderLists\
# that Button7_Click (with CheckBox6) opens and writes into. This creates that key in
# Mono's registry (for root: ~/.mono/registry/CurrentUser/...) through Mono's own
# Microsoft.Win32.Registry, so the program under Mono finds it. Safe to run again.
set -euo pipefail
csharp -e 'var k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"Software\VelviBex\DVBCineConfig\TransponderLists\"); print(k.Name); k.Close();'
