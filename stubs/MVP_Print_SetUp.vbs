# Stand-in for the host's setup script that 002's 設定 runs through Wscript, written as a shell
# script. Arguments: job file, output type (print, pdf or ps), printer setup file, imposition file.
# It creates the two setup files where they do not exist yet.
[ -e "$3" ] || : > "$3" || exit 1
[ -e "$4" ] || : > "$4" || exit 1
