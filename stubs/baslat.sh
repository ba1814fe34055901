# Sourced by tests/run.sh and start.sh: starts the stand-in servers and stops them when the caller exits.
standins=()
trap 'kill "${standins[@]}" 2>/dev/null || true' EXIT
