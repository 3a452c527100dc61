#!/usr/bin/env bash
# Writes the page's string resource: a .res file ($2) made of the empty entry that every .res file
# begins with, then one entry of type 0xEBB and name 101 whose data is the text file's bytes ($1).
set -e
le() { printf '\\x%02x\\x%02x\\x%02x\\x%02x' $(($1 & 255)) $(($1 >> 8 & 255)) $(($1 >> 16 & 255)) $(($1 >> 24 & 255)); }
{
  printf "$(le 0)$(le 32)\xff\xff\x00\x00\xff\xff\x00\x00$(le 0)$(le 0)$(le 0)$(le 0)"
  printf "$(le "$(stat -c %s "$1")")$(le 32)\xff\xff\xbb\x0e\xff\xff\x65\x00$(le 0)\x30\x00\x00\x00$(le 0)$(le 0)"
  cat "$1"
} > "$2"
