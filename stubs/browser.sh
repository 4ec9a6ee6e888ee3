#!/bin/sh
# Stand-in for the web browser. Mono's Process.Start runs a web address as a program path under each
# folder on PATH; with stubs/browser on PATH, each address the program opens leads here. It prints the
# address, and appends it to the file that BROWSER_LOG names, if any.
address=${0#*/browser/}
echo "browser: $address"
[ -z "$BROWSER_LOG" ] || echo "$address" >> "$BROWSER_LOG"
