#!/bin/sh
# The help viewer named in MONO_HELP_VIEWER (README's start). Mono's Help.ShowHelp hands it
# "file.chm::/topic"; Debian's xchm opens a topic given as "file:file.chm#xchm:/topic".
case "$1" in
  *::*) exec xchm "file:${1%%::*}#xchm:${1#*::}" ;;
  *) exec xchm "$1" ;;
esac
